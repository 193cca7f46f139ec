' Client proxy for a SOAP credit-card service, covering weekly deposit totals, PIN initiation and
' authorization for a payment ticket, setting and clearing an override date, ACH batch lookups and
' transaction-status queries. Most operations come in three forms: a blocking call, a Begin/End
' pair and an event-based Async pair. Every form passes the operation name and a positional object
' array to the base class's Invoke, BeginInvoke/EndInvoke or InvokeAsync. Each Async overload
' lazily caches a completion delegate in a per-operation field, and that delegate raises the
' matching Completed event only when a handler is attached. Each Integer, Date and enum argument
' travels with a Specified flag that decides whether its element is sent at all.
Option Strict On
Option Explicit On


Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes a GetWeeklyDepositTotalForPaymentMethod call. It turns
        ''' the base completion arguments into the typed event arguments that subscribers expect.
        ''' </summary>
        Private Sub OnGetWeeklyDepositTotalForPaymentMethodOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field directly, so no event args are built when nobody
            ' listens. With no subscriber the response, including any error, is silently dropped.
            If (Not (Me.GetWeeklyDepositTotalForPaymentMethodCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs boxed as Object, so
                ' the cast recovers Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged. Handlers must check them before
                ' reading the result, because Results carries no usable response when the call
                ' failed or was cancelled.
                RaiseEvent GetWeeklyDepositTotalForPaymentMethodCompleted(Me, New GetWeeklyDepositTotalForPaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PaymentMethodIDSpecified is XmlIgnore'd, so it is never sent itself; the serializer
        ''' reads it to decide whether PaymentMethodID is written. Example: PaymentMethodID=0 with
        ''' the flag False sends no PaymentMethodID element, while the flag True sends an element
        ''' holding 0. Because Password is IsNullable, Nothing goes out as an explicit nil element
        ''' rather than being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetWeeklyDepositTotalForPaymentMethod2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeeklyDepositTotalForPaymentMethod2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal PaymentMethodID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal PaymentMethodIDSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GetWeeklyDepositTotalResponse
            ' Invoke blocks until the reply arrives. It maps this array to the parameters of the
            ' method named by the string, in the order they are declared, so the array must list
            ' every argument, Specified flags included, exactly as the signature does. A SOAP
            ' fault from the service surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetWeeklyDepositTotalForPaymentMethod2", New Object() {Password, PaymentMethodID, PaymentMethodIDSpecified})
            ' The single response element is results(0). The return is IsNullable, so a nil
            ' response arrives as Nothing and callers should test for it.
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking. The IAsyncResult must later go to
        ''' EndGetWeeklyDepositTotalForPaymentMethod2 to get the reply; callback, if given, fires
        ''' once the reply is ready.
        ''' </summary>
        Public Function BeginGetWeeklyDepositTotalForPaymentMethod2(ByVal Password As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWeeklyDepositTotalForPaymentMethod2", New Object() {Password, PaymentMethodID, PaymentMethodIDSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetWeeklyDepositTotalForPaymentMethod2(ByVal asyncResult As System.IAsyncResult) As GetWeeklyDepositTotalResponse
            ' EndInvoke waits if the request is still running and rethrows any transport or SOAP
            ' error that occurred during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so a Completed handler cannot tell calls made through this
        ''' overload apart from one another.
        ''' </summary>
        Public Overloads Sub GetWeeklyDepositTotalForPaymentMethod2Async(ByVal Password As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean)
            Me.GetWeeklyDepositTotalForPaymentMethod2Async(Password, PaymentMethodID, PaymentMethodIDSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetWeeklyDepositTotalForPaymentMethod2Async(ByVal Password As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in this field, so later
            ' calls reuse the same instance instead of allocating a new one.
            If (Me.GetWeeklyDepositTotalForPaymentMethod2OperationCompleted Is Nothing) Then
                Me.GetWeeklyDepositTotalForPaymentMethod2OperationCompleted = AddressOf Me.OnGetWeeklyDepositTotalForPaymentMethod2OperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the callback and the
            ' Completed event run on it (for example a UI thread) rather than on a worker thread.
            ' userState comes back unchanged in the event args.
            Me.InvokeAsync("GetWeeklyDepositTotalForPaymentMethod2", New Object() {Password, PaymentMethodID, PaymentMethodIDSpecified}, Me.GetWeeklyDepositTotalForPaymentMethod2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the "2" variant. It wraps the same four values in its own event-args
        ''' type so handlers receive a GetWeeklyDepositTotalResponse-typed result.
        ''' </summary>
        Private Sub OnGetWeeklyDepositTotalForPaymentMethod2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWeeklyDepositTotalForPaymentMethod2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWeeklyDepositTotalForPaymentMethod2Completed(Me, New GetWeeklyDepositTotalForPaymentMethod2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Amount and Language each have their own flag. Example: Amount=500 with
        ''' AmountSpecified=False sends no amount at all, and LanguageSpecified=False leaves the
        ''' language element out whatever enum value is passed. PaymentTicket is not IsNullable, so
        ''' Nothing omits that element instead of sending nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AcculynkInitiatePIN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcculynkInitiatePIN(ByVal PaymentTicket As String, ByVal Amount As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AmountSpecified As Boolean, ByVal Language As AcculynkLanguages, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal LanguageSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal CustomerCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> AcculynkInitiateResponse
            ' The six values are in signature order: ticket, amount, amount flag, language,
            ' language flag, customer code. Adding a parameter without updating this array shifts
            ' every later value onto the wrong element.
            Dim results() As Object = Me.Invoke("AcculynkInitiatePIN", New Object() {PaymentTicket, Amount, AmountSpecified, Language, LanguageSpecified, CustomerCode})
            ' An IsNullable response means a nil reply becomes Nothing, not an empty response
            ' object.
            Return CType(results(0),AcculynkInitiateResponse)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the PIN-initiate request; the argument array mirrors the blocking
        ''' call exactly.
        ''' </summary>
        Public Function BeginAcculynkInitiatePIN(ByVal PaymentTicket As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal Language As AcculynkLanguages, ByVal LanguageSpecified As Boolean, ByVal CustomerCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AcculynkInitiatePIN", New Object() {PaymentTicket, Amount, AmountSpecified, Language, LanguageSpecified, CustomerCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginAcculynkInitiatePIN. Any failure from the
        ''' call is rethrown here rather than in Begin.
        ''' </summary>
        Public Function EndAcculynkInitiatePIN(ByVal asyncResult As System.IAsyncResult) As AcculynkInitiateResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AcculynkInitiateResponse)
        End Function
        
        ''' <summary>
        ''' No-state overload that forwards to the seven-argument form with userState = Nothing.
        ''' </summary>
        Public Overloads Sub AcculynkInitiatePINAsync(ByVal PaymentTicket As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal Language As AcculynkLanguages, ByVal LanguageSpecified As Boolean, ByVal CustomerCode As String)
            Me.AcculynkInitiatePINAsync(PaymentTicket, Amount, AmountSpecified, Language, LanguageSpecified, CustomerCode, Nothing)
        End Sub
        
        Public Overloads Sub AcculynkInitiatePINAsync(ByVal PaymentTicket As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal Language As AcculynkLanguages, ByVal LanguageSpecified As Boolean, ByVal CustomerCode As String, ByVal userState As Object)
            ' Lazily stores the completion delegate, as the other Async methods do; it is shared
            ' by every call made on this instance.
            If (Me.AcculynkInitiatePINOperationCompleted Is Nothing) Then
                Me.AcculynkInitiatePINOperationCompleted = AddressOf Me.OnAcculynkInitiatePINOperationCompleted
            End If
            ' Returns immediately. The outcome, including errors, reaches callers only through the
            ' AcculynkInitiatePINCompleted event.
            Me.InvokeAsync("AcculynkInitiatePIN", New Object() {PaymentTicket, Amount, AmountSpecified, Language, LanguageSpecified, CustomerCode}, Me.AcculynkInitiatePINOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion arguments into the PIN-initiate event args. Without a
        ''' subscriber the reply is discarded.
        ''' </summary>
        Private Sub OnAcculynkInitiatePINOperationCompleted(ByVal arg As Object)
            If (Not (Me.AcculynkInitiatePINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AcculynkInitiatePINCompleted(Me, New AcculynkInitiatePINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the initiate call, this one carries TransID and OrderID. TransID, OrderID and
        ''' CustomerCode are IsNullable, so Nothing is sent as nil, while a Nothing PaymentTicket is
        ''' simply omitted. Only Amount has a Specified flag here, and Amount=0 with the flag True
        ''' still sends a zero amount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AcculynkAuthorizePIN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcculynkAuthorizePIN(ByVal PaymentTicket As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal TransID As String, ByVal Amount As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AmountSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal OrderID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal CustomerCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> AcculynkAuthorizeResponse
            ' Order is ticket, TransID, amount, amount flag, OrderID, customer code. TransID sits
            ' before Amount, unlike in the initiate call, so arrays cannot be copied between the
            ' two.
            Dim results() As Object = Me.Invoke("AcculynkAuthorizePIN", New Object() {PaymentTicket, TransID, Amount, AmountSpecified, OrderID, CustomerCode})
            ' Cast of the single response element; Nothing when the service replies with nil.
            Return CType(results(0),AcculynkAuthorizeResponse)
        End Function
        
        ''' <summary>
        ''' Non-blocking form; pair each call with exactly one EndAcculynkAuthorizePIN on the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginAcculynkAuthorizePIN(ByVal PaymentTicket As String, ByVal TransID As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal OrderID As String, ByVal CustomerCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AcculynkAuthorizePIN", New Object() {PaymentTicket, TransID, Amount, AmountSpecified, OrderID, CustomerCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the authorization reply is in and rethrows any error raised while sending
        ''' or receiving it.
        ''' </summary>
        Public Function EndAcculynkAuthorizePIN(ByVal asyncResult As System.IAsyncResult) As AcculynkAuthorizeResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AcculynkAuthorizeResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state, so concurrent calls are indistinguishable in the Completed
        ''' handler.
        ''' </summary>
        Public Overloads Sub AcculynkAuthorizePINAsync(ByVal PaymentTicket As String, ByVal TransID As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal OrderID As String, ByVal CustomerCode As String)
            Me.AcculynkAuthorizePINAsync(PaymentTicket, TransID, Amount, AmountSpecified, OrderID, CustomerCode, Nothing)
        End Sub
        
        Public Overloads Sub AcculynkAuthorizePINAsync(ByVal PaymentTicket As String, ByVal TransID As String, ByVal Amount As Integer, ByVal AmountSpecified As Boolean, ByVal OrderID As String, ByVal CustomerCode As String, ByVal userState As Object)
            ' First call caches the delegate; later calls reuse it.
            If (Me.AcculynkAuthorizePINOperationCompleted Is Nothing) Then
                Me.AcculynkAuthorizePINOperationCompleted = AddressOf Me.OnAcculynkAuthorizePINOperationCompleted
            End If
            ' The same six-value array as the blocking call. The result is delivered via
            ' AcculynkAuthorizePINCompleted on the captured context.
            Me.InvokeAsync("AcculynkAuthorizePIN", New Object() {PaymentTicket, TransID, Amount, AmountSpecified, OrderID, CustomerCode}, Me.AcculynkAuthorizePINOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed authorize event only when a handler is attached. Error and Cancelled
        ''' pass straight through.
        ''' </summary>
        Private Sub OnAcculynkAuthorizePINOperationCompleted(ByVal arg As Object)
            If (Not (Me.AcculynkAuthorizePINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AcculynkAuthorizePINCompleted(Me, New AcculynkAuthorizePINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response values come back through ByRef parameters instead of a return value.
        ''' SetOverrideDateResultSpecified says whether the service sent the result element at all,
        ''' so a False result with a False flag means no answer rather than a refusal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/SetOverrideDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetOverrideDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal OverrideDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal OverrideDateSpecified As Boolean, ByRef SetOverrideDateResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef SetOverrideDateResultSpecified As Boolean)
            ' Only the three inputs are sent; the ByRef outputs are not part of the request array.
            Dim results() As Object = Me.Invoke("SetOverrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified})
            ' Output values arrive in declaration order: results(0) is the Boolean result and
            ' results(1) its Specified flag. Swapping the indexes would read the flag as the
            ' answer.
            SetOverrideDateResult = CType(results(0),Boolean)
            SetOverrideDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' The Begin form takes only the inputs; the two outputs are obtained by passing the
        ''' returned IAsyncResult to EndSetOverrideDate.
        ''' </summary>
        Public Function BeginSetOverrideDate(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetOverrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills both ByRef outputs from the finished call, using the same index layout as the
        ''' blocking SetOverrideDate.
        ''' </summary>
        Public Sub EndSetOverrideDate(ByVal asyncResult As System.IAsyncResult, ByRef SetOverrideDateResult As Boolean, ByRef SetOverrideDateResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            SetOverrideDateResult = CType(results(0),Boolean)
            SetOverrideDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' No-state overload; forwards with userState = Nothing.
        ''' </summary>
        Public Overloads Sub SetOverrideDateAsync(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean)
            Me.SetOverrideDateAsync(Password, OverrideDate, OverrideDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub SetOverrideDateAsync(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.SetOverrideDateOperationCompleted Is Nothing) Then
                Me.SetOverrideDateOperationCompleted = AddressOf Me.OnSetOverrideDateOperationCompleted
            End If
            ' The Completed event's args receive the full results array, so the Boolean and its
            ' flag are both available there.
            Me.InvokeAsync("SetOverrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified}, Me.SetOverrideDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the two-element results array in SetOverrideDateCompletedEventArgs, but only when
        ''' a handler is attached.
        ''' </summary>
        Private Sub OnSetOverrideDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetOverrideDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetOverrideDateCompleted(Me, New SetOverrideDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SetOverrideDate, including a date input and Boolean-plus-flag outputs. The
        ''' unusual capitalisation must stay as is, because the name string passed to Invoke has to
        ''' match this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/ClearOVerrideDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ClearOVerrideDate(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal OverrideDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal OverrideDateSpecified As Boolean, ByRef ClearOVerrideDateResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef ClearOVerrideDateResultSpecified As Boolean)
            ' OverrideDate is sent only when OverrideDateSpecified is True; otherwise the service
            ' receives no date element.
            Dim results() As Object = Me.Invoke("ClearOVerrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified})
            ' Index 0 is the Boolean result and index 1 its Specified flag, as in SetOverrideDate.
            ClearOVerrideDateResult = CType(results(0),Boolean)
            ClearOVerrideDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Starts the clear request without blocking; the outputs come from EndClearOVerrideDate.
        ''' </summary>
        Public Function BeginClearOVerrideDate(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClearOVerrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes both outputs back through ByRef once the call completes, rethrowing any failure.
        ''' </summary>
        Public Sub EndClearOVerrideDate(ByVal asyncResult As System.IAsyncResult, ByRef ClearOVerrideDateResult As Boolean, ByRef ClearOVerrideDateResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ClearOVerrideDateResult = CType(results(0),Boolean)
            ClearOVerrideDateResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub ClearOVerrideDateAsync(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean)
            Me.ClearOVerrideDateAsync(Password, OverrideDate, OverrideDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub ClearOVerrideDateAsync(ByVal Password As String, ByVal OverrideDate As Date, ByVal OverrideDateSpecified As Boolean, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.ClearOVerrideDateOperationCompleted Is Nothing) Then
                Me.ClearOVerrideDateOperationCompleted = AddressOf Me.OnClearOVerrideDateOperationCompleted
            End If
            ' The three inputs are sent in signature order. The outcome arrives through
            ' ClearOVerrideDateCompleted.
            Me.InvokeAsync("ClearOVerrideDate", New Object() {Password, OverrideDate, OverrideDateSpecified}, Me.ClearOVerrideDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed clear event only for attached handlers.
        ''' </summary>
        Private Sub OnClearOVerrideDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearOVerrideDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearOVerrideDateCompleted(Me, New ClearOVerrideDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The output is a Date plus its Specified flag. CType of a missing value yields Date's
        ''' default (1/1/0001), so check the flag before treating the date as a real batch date.
        ''' Both CustomerID and AchDate can be left out by clearing their flags.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPreviousAchBatchForCustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetPreviousAchBatchForCustomer(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal AchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal AchDateSpecified As Boolean, ByRef GetPreviousAchBatchForCustomerResult As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetPreviousAchBatchForCustomerResultSpecified As Boolean)
            ' Five inputs in order: password, customer id, its flag, ACH date, its flag.
            Dim results() As Object = Me.Invoke("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, CustomerIDSpecified, AchDate, AchDateSpecified})
            ' results(0) is the returned Date and results(1) is whether the service supplied it.
            GetPreviousAchBatchForCustomerResult = CType(results(0),Date)
            GetPreviousAchBatchForCustomerResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start; the Date output is only available from
        ''' EndGetPreviousAchBatchForCustomer.
        ''' </summary>
        Public Function BeginGetPreviousAchBatchForCustomer(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal AchDate As Date, ByVal AchDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, CustomerIDSpecified, AchDate, AchDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any call failure, then fills the Date and its flag from the two-element results
        ''' array.
        ''' </summary>
        Public Sub EndGetPreviousAchBatchForCustomer(ByVal asyncResult As System.IAsyncResult, ByRef GetPreviousAchBatchForCustomerResult As Date, ByRef GetPreviousAchBatchForCustomerResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            GetPreviousAchBatchForCustomerResult = CType(results(0),Date)
            GetPreviousAchBatchForCustomerResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Forwards with userState = Nothing.
        ''' </summary>
        Public Overloads Sub GetPreviousAchBatchForCustomerAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal AchDate As Date, ByVal AchDateSpecified As Boolean)
            Me.GetPreviousAchBatchForCustomerAsync(Password, CustomerID, CustomerIDSpecified, AchDate, AchDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetPreviousAchBatchForCustomerAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal AchDate As Date, ByVal AchDateSpecified As Boolean, ByVal userState As Object)
            ' Delegate cached after first use.
            If (Me.GetPreviousAchBatchForCustomerOperationCompleted Is Nothing) Then
                Me.GetPreviousAchBatchForCustomerOperationCompleted = AddressOf Me.OnGetPreviousAchBatchForCustomerOperationCompleted
            End If
            ' The result reaches callers only through GetPreviousAchBatchForCustomerCompleted, on
            ' the captured context.
            Me.InvokeAsync("GetPreviousAchBatchForCustomer", New Object() {Password, CustomerID, CustomerIDSpecified, AchDate, AchDateSpecified}, Me.GetPreviousAchBatchForCustomerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the typed event args from the results array when a handler exists.
        ''' </summary>
        Private Sub OnGetPreviousAchBatchForCustomerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPreviousAchBatchForCustomerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPreviousAchBatchForCustomerCompleted(Me, New GetPreviousAchBatchForCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split over two lines only for length; the literals join into one
        ''' name ending in "Dates". The reply is an array of transaction records whose item elements
        ''' use a separate data-contract namespace. Because of IsNullable, a nil array comes back as
        ''' Nothing, so callers must handle both Nothing and an empty array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsCheckBatchDateByCustomerIDBetweenDate" & _ 
            "s", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsCheckBatchDateByCustomerIDBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal CustomerID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' Nine values in order. Each date has its own flag, so sending StartDate and EndDate
            ' with ACHBatchDateSpecified False leaves the batch date out entirely.
            Dim results() As Object = Me.Invoke("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The cast gives the deserialized array directly; it is Nothing when the service
            ' returned nil.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' Same nine values as the blocking call, followed by callback and state.
        ''' </summary>
        Public Function BeginGetTransactionsCheckBatchDateByCustomerIDBetweenDates(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the transaction array arrives and rethrows any failure.
        ''' </summary>
        Public Function EndGetTransactionsCheckBatchDateByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        ''' <summary>
        ''' No-state overload; forwards with Nothing.
        ''' </summary>
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
            Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesAsync(ByVal Password As String, ByVal CustomerID As Integer, ByVal CustomerIDSpecified As Boolean, ByVal ACHBatchDate As Date, ByVal ACHBatchDateSpecified As Boolean, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
            ' Lazily caches this operation's completion delegate.
            If (Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted
            End If
            ' Starts the transaction query and returns at once; the result is raised through the
            ' matching Completed event.
            Me.InvokeAsync("GetTransactionsCheckBatchDateByCustomerIDBetweenDates", New Object() {Password, CustomerID, CustomerIDSpecified, ACHBatchDate, ACHBatchDateSpecified, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the results in the typed event args only when a subscriber is attached.
        ''' </summary>
        Private Sub OnGetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompleted(Me, New GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer GCNumber with its own Specified flag and returns a single string. The
        ''' string return is IsNullable, so a nil reply surfaces as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AcculynkTransactionStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcculynkTransactionStatus(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal GCNumber As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GCNumberSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' With GCNumberSpecified False, no GCNumber element is sent, whatever integer is
            ' passed.
            Dim results() As Object = Me.Invoke("AcculynkTransactionStatus", New Object() {Password, GCNumber, GCNumberSpecified})
            ' The whole status reply is this one string; no further structure is parsed here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the status query.
        ''' </summary>
        Public Function BeginAcculynkTransactionStatus(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AcculynkTransactionStatus", New Object() {Password, GCNumber, GCNumberSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the status string once the call completes, rethrowing any failure.
        ''' </summary>
        Public Function EndAcculynkTransactionStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub AcculynkTransactionStatusAsync(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean)
            Me.AcculynkTransactionStatusAsync(Password, GCNumber, GCNumberSpecified, Nothing)
        End Sub
        
        Public Overloads Sub AcculynkTransactionStatusAsync(ByVal Password As String, ByVal GCNumber As Integer, ByVal GCNumberSpecified As Boolean, ByVal userState As Object)
            ' Delegate created once and reused.
            If (Me.AcculynkTransactionStatusOperationCompleted Is Nothing) Then
                Me.AcculynkTransactionStatusOperationCompleted = AddressOf Me.OnAcculynkTransactionStatusOperationCompleted
            End If
            ' Same three-value array as the blocking call; the string arrives via
            ' AcculynkTransactionStatusCompleted.
            Me.InvokeAsync("AcculynkTransactionStatus", New Object() {Password, GCNumber, GCNumberSpecified}, Me.AcculynkTransactionStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed status event for attached handlers only.
        ''' </summary>
        Private Sub OnAcculynkTransactionStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.AcculynkTransactionStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AcculynkTransactionStatusCompleted(Me, New AcculynkTransactionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as the single-string status call, but the reply is an array of structured
        ''' status records. Its item elements use their own data-contract namespace, and a nil array
        ''' comes back as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AcculynkTransactionStatus2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AcculynkTransactionStatus2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal GCNumber As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GCNumberSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/libSecureService")> AcculynkTransactionStatusResponse()
            ' Password, GCNumber and its flag, in signature order.
            Dim results() As Object = Me.Invoke("AcculynkTransactionStatus2", New Object() {Password, GCNumber, GCNumberSpecified})
            ' The cast yields the deserialized record array; test for Nothing before iterating.
            Return CType(results(0),AcculynkTransactionStatusResponse())
        End Function
        
    End Class
    
End Namespace
