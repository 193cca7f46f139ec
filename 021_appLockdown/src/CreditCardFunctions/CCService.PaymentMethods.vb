' Exposes the operations of a remote SOAP payment service as client calls on CCService, a
' SoapHttpClientProtocol. Most operations are offered in three styles: a blocking method, a
' Begin/End pair, and an event-based Async method. Each style passes the operation name and an
' object array of arguments, in parameter order, to the base class. The base class serializes them
' into a wrapped, literal SOAP request and hands back the reply parts as an object array whose
' first element is the return value. The event-based path keeps a completion delegate per
' operation in a field and passes it to InvokeAsync, and each handler turns the base class's
' InvokeCompletedEventArgs into an operation-specific event. A Begin call must be paired with the
' matching End call on the same IAsyncResult to get the result or the call's exception.
Option Strict On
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/UpdateATMTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateATMTransaction(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ATMTransaction As wsATMTransaction, ByRef UpdateATMTransactionResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef UpdateATMTransactionResultSpecified As Boolean)
            ' Invoke writes Password and ATMTransaction as child elements of the wrapped request,
            ' in the order of this array, and blocks until the reply arrives. A SOAP fault or
            ' transport error is thrown from here, so in that case neither ByRef output is
            ' assigned and both keep the caller's values.
            Dim results() As Object = Me.Invoke("UpdateATMTransaction", New Object() {Password, ATMTransaction})
            ' The reply puts the Boolean result at index 0. If the service left that element out,
            ' the value is the default False, so a False result is ambiguous until the Specified
            ' flag below is checked.
            UpdateATMTransactionResult = CType(results(0),Boolean)
            ' XmlIgnore stops this flag from being written as an element of its own. Instead the
            ' serializer sets it to show whether the result element was present, which is why it
            ' comes back as the second reply part.
            UpdateATMTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginUpdateATMTransaction(ByVal Password As String, ByVal ATMTransaction As wsATMTransaction, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without blocking. The callback, if one is given, runs when the reply
            ' arrives, and asyncState travels unchanged on the IAsyncResult for the caller's own
            ' use.
            Return Me.BeginInvoke("UpdateATMTransaction", New Object() {Password, ATMTransaction}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndUpdateATMTransaction(ByVal asyncResult As System.IAsyncResult, ByRef UpdateATMTransactionResult As Boolean, ByRef UpdateATMTransactionResultSpecified As Boolean)
            ' EndInvoke needs the IAsyncResult returned by BeginUpdateATMTransaction on this same
            ' instance. It waits if the call is still running and throws any failure of the call
            ' here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the reply in the same order as the blocking method: the result at index 0
            ' and its presence flag at index 1.
            UpdateATMTransactionResult = CType(results(0),Boolean)
            UpdateATMTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMTransactionAsync(ByVal Password As String, ByVal ATMTransaction As wsATMTransaction)
            ' Passing Nothing as userState means completion handlers receive Nothing as UserState,
            ' so they cannot tell apart several calls of this operation.
            Me.UpdateATMTransactionAsync(Password, ATMTransaction, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateATMTransactionAsync(ByVal Password As String, ByVal ATMTransaction As wsATMTransaction, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused by later calls. The
            ' field being Nothing only means no event-based call of this operation has started yet
            ' on this instance.
            If (Me.UpdateATMTransactionOperationCompleted Is Nothing) Then
                Me.UpdateATMTransactionOperationCompleted = AddressOf Me.OnUpdateATMTransactionOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call finishes, the base class calls the
            ' cached delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured when the call started.
            Me.InvokeAsync("UpdateATMTransaction", New Object() {Password, ATMTransaction}, Me.UpdateATMTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion callback into the typed
        ''' UpdateATMTransactionCompleted event.
        ''' </summary>
        Private Sub OnUpdateATMTransactionOperationCompleted(ByVal arg As Object)
            ' UpdateATMTransactionCompletedEvent is the delegate field Visual Basic keeps behind
            ' the event. Testing it for Nothing skips building event arguments when no handler is
            ' attached, and in that case the outcome of the call is dropped.
            If (Not (Me.UpdateATMTransactionCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs here. Under Option Strict,
                ' CType would throw InvalidCastException for any other argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call shows up in Error, not as a thrown exception. The raw Results
                ' array, in the same layout the blocking method unpacks, is handed on unchecked to
                ' the event-args type.
                RaiseEvent UpdateATMTransactionCompleted(Me, New UpdateATMTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPaymentMethods", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethods(ByVal UserGUID As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> WSPaymentMethod()
            ' Invoke finds this operation's SOAP attributes by looking the name string up against
            ' this class's own method of that name. Renaming the method without changing every
            ' matching string breaks all three call styles.
            Dim results() As Object = Me.Invoke("GetPaymentMethods", New Object() {UserGUID})
            ' Because the return array is declared nullable, the reply can yield Nothing as well
            ' as an empty array, and callers must handle both.
            Return CType(results(0),WSPaymentMethod())
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethods(ByVal UserGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-element argument array as the blocking call. Only the name
            ' string chooses the operation.
            Return Me.BeginInvoke("GetPaymentMethods", New Object() {UserGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethods(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod()
            ' EndInvoke returns the same array layout as Invoke, so the cast at index 0 matches
            ' the blocking method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed call has already thrown inside EndInvoke, so this cast only ever sees a
            ' completed reply.
            Return CType(results(0),WSPaymentMethod())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodsAsync(ByVal UserGUID As String)
            ' Forwards with a Nothing user state. The completed event then reports Nothing as
            ' UserState.
            Me.GetPaymentMethodsAsync(UserGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodsAsync(ByVal UserGUID As String, ByVal userState As Object)
            ' Binds the completion delegate once per instance, in the same way as the other
            ' operations in this class.
            If (Me.GetPaymentMethodsOperationCompleted Is Nothing) Then
                Me.GetPaymentMethodsOperationCompleted = AddressOf Me.OnGetPaymentMethodsOperationCompleted
            End If
            ' The single UserGUID argument is wrapped in an array exactly as in the blocking call,
            ' so the request is the same whichever style is used.
            Me.InvokeAsync("GetPaymentMethods", New Object() {UserGUID}, Me.GetPaymentMethodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives completion of GetPaymentMethodsAsync and re-raises it as
        ''' GetPaymentMethodsCompleted.
        ''' </summary>
        Private Sub OnGetPaymentMethodsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the fetched array is discarded without being unpacked.
            If (Not (Me.GetPaymentMethodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes through Error, Cancelled and UserState unchanged, so a handler can match
                ' the reply to the userState given to GetPaymentMethodsAsync.
                RaiseEvent GetPaymentMethodsCompleted(Me, New GetPaymentMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPaymentMethodsV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethodsV2(ByVal UserGUID As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> WSPaymentMethod2()
            ' Differs from GetPaymentMethods only in the operation name and the element type.
            ' Items deserialize as WSPaymentMethod2, so the results cast for the two operations
            ' cannot be shared.
            Dim results() As Object = Me.Invoke("GetPaymentMethodsV2", New Object() {UserGUID})
            ' As with the first list operation, a nil reply element gives Nothing rather than an
            ' empty array.
            Return CType(results(0),WSPaymentMethod2())
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethodsV2(ByVal UserGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the GetPaymentMethodsV2 name string, which must match the blocking method's
            ' name for the SOAP attributes to be found.
            Return Me.BeginInvoke("GetPaymentMethodsV2", New Object() {UserGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethodsV2(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2()
            ' EndInvoke must receive the IAsyncResult from BeginGetPaymentMethodsV2, not one from
            ' the first list operation, because the reply is cast to WSPaymentMethod2().
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WSPaymentMethod2())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodsV2Async(ByVal UserGUID As String)
            ' Same forwarding as the other single-argument overloads, with Nothing as the user
            ' state.
            Me.GetPaymentMethodsV2Async(UserGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodsV2Async(ByVal UserGUID As String, ByVal userState As Object)
            ' Each operation has its own delegate field, so completions of the two list operations
            ' never reach each other's handlers.
            If (Me.GetPaymentMethodsV2OperationCompleted Is Nothing) Then
                Me.GetPaymentMethodsV2OperationCompleted = AddressOf Me.OnGetPaymentMethodsV2OperationCompleted
            End If
            ' Starts the V2 request without blocking, reusing the cached delegate.
            Me.InvokeAsync("GetPaymentMethodsV2", New Object() {UserGUID}, Me.GetPaymentMethodsV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPaymentMethodsV2OperationCompleted(ByVal arg As Object)
            ' Skips unpacking entirely when nothing subscribes to GetPaymentMethodsV2Completed.
            If (Not (Me.GetPaymentMethodsV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is wrapped without a cast here; converting to
                ' WSPaymentMethod2() is left to the event-args type.
                RaiseEvent GetPaymentMethodsV2Completed(Me, New GetPaymentMethodsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPaymentMethodV1ByUniqueID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethodV1ByUniqueID(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal PaymentMethodIDSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> WSPaymentMethod
            ' PaymentMethodIDSpecified is sent in the array, but because it is XmlIgnore it is not
            ' written as an element. When it is False, the serializer leaves PaymentMethodID out.
            ' For example, (guid, 42, False) sends only UserGUID, so the service sees no ID at all
            ' rather than 42 or 0.
            Dim results() As Object = Me.Invoke("GetPaymentMethodV1ByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified})
            ' Returns a single WSPaymentMethod. The return element is nullable, so a nil reply
            ' comes back as Nothing.
            Return CType(results(0),WSPaymentMethod)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethodV1ByUniqueID(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three-value array must keep the same order as in the blocking call. The
            ' serializer pairs the Specified flag with PaymentMethodID by position and name, not
            ' by value.
            Return Me.BeginInvoke("GetPaymentMethodV1ByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethodV1ByUniqueID(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod
            ' The IAsyncResult must come from BeginGetPaymentMethodV1ByUniqueID on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WSPaymentMethod)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodV1ByUniqueIDAsync(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean)
            ' Forwards all three values unchanged, so the rule about PaymentMethodIDSpecified
            ' omitting the ID applies here too.
            Me.GetPaymentMethodV1ByUniqueIDAsync(UserGUID, PaymentMethodID, PaymentMethodIDSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodV1ByUniqueIDAsync(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal userState As Object)
            ' The delegate is cached on the first event-based lookup and reused afterwards.
            If (Me.GetPaymentMethodV1ByUniqueIDOperationCompleted Is Nothing) Then
                Me.GetPaymentMethodV1ByUniqueIDOperationCompleted = AddressOf Me.OnGetPaymentMethodV1ByUniqueIDOperationCompleted
            End If
            ' Sends the same three-element array as the blocking call. A False flag drops the ID
            ' from the request here as well.
            Me.InvokeAsync("GetPaymentMethodV1ByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified}, Me.GetPaymentMethodV1ByUniqueIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPaymentMethodV1ByUniqueIDOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the looked-up method is not unpacked.
            If (Not (Me.GetPaymentMethodV1ByUniqueIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds any fault from the lookup, and UserState is the value passed to the
                ' four-argument overload.
                RaiseEvent GetPaymentMethodV1ByUniqueIDCompleted(Me, New GetPaymentMethodV1ByUniqueIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetPaymentMethodByUniqueID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethodByUniqueID(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal PaymentMethodIDSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> WSPaymentMethod2
            ' Takes the same arguments as GetPaymentMethodV1ByUniqueID, but the reply is read as
            ' WSPaymentMethod2. Passing PaymentMethodIDSpecified as False likewise omits the ID
            ' from the request.
            Dim results() As Object = Me.Invoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified})
            ' A nil reply element is returned as Nothing.
            Return CType(results(0),WSPaymentMethod2)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethodByUniqueID(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the GetPaymentMethodByUniqueID name string, which must match the blocking
            ' method for the SOAP attributes to be found.
            Return Me.BeginInvoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethodByUniqueID(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2
            ' Must be paired with BeginGetPaymentMethodByUniqueID, because the reply cast expects
            ' WSPaymentMethod2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WSPaymentMethod2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodByUniqueIDAsync(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean)
            ' Supplies Nothing as the user state and otherwise forwards the arguments as given.
            Me.GetPaymentMethodByUniqueIDAsync(UserGUID, PaymentMethodID, PaymentMethodIDSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentMethodByUniqueIDAsync(ByVal UserGUID As String, ByVal PaymentMethodID As Integer, ByVal PaymentMethodIDSpecified As Boolean, ByVal userState As Object)
            ' Uses a delegate field of its own, separate from the V1 lookup.
            If (Me.GetPaymentMethodByUniqueIDOperationCompleted Is Nothing) Then
                Me.GetPaymentMethodByUniqueIDOperationCompleted = AddressOf Me.OnGetPaymentMethodByUniqueIDOperationCompleted
            End If
            ' Begins the non-blocking lookup with the cached delegate.
            Me.InvokeAsync("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, PaymentMethodIDSpecified}, Me.GetPaymentMethodByUniqueIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPaymentMethodByUniqueIDOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nothing subscribes to
            ' GetPaymentMethodByUniqueIDCompleted.
            If (Not (Me.GetPaymentMethodByUniqueIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands Results, Error, Cancelled and UserState to the typed event-args type
                ' unchanged.
                RaiseEvent GetPaymentMethodByUniqueIDCompleted(Me, New GetPaymentMethodByUniqueIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/CentinelLookup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CentinelLookup(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Parameters As CentinelLookupParameters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> CentinelLookupResponse
            ' Parameters is written as one nullable element, so passing Nothing sends a nil
            ' element instead of failing on the client side.
            Dim results() As Object = Me.Invoke("CentinelLookup", New Object() {Parameters})
            ' The reply element is nullable, so the response object can be Nothing.
            Return CType(results(0),CentinelLookupResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCentinelLookup(ByVal Parameters As CentinelLookupParameters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Wraps the single Parameters object in the argument array, as in the blocking call.
            Return Me.BeginInvoke("CentinelLookup", New Object() {Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCentinelLookup(ByVal asyncResult As System.IAsyncResult) As CentinelLookupResponse
            ' Waits for the lookup if needed and throws any failure before the cast runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CentinelLookupResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CentinelLookupAsync(ByVal Parameters As CentinelLookupParameters)
            ' Forwards with a Nothing user state.
            Me.CentinelLookupAsync(Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CentinelLookupAsync(ByVal Parameters As CentinelLookupParameters, ByVal userState As Object)
            ' Caches the lookup's completion delegate on first use.
            If (Me.CentinelLookupOperationCompleted Is Nothing) Then
                Me.CentinelLookupOperationCompleted = AddressOf Me.OnCentinelLookupOperationCompleted
            End If
            ' The call runs without blocking. Completion comes back through
            ' OnCentinelLookupOperationCompleted.
            Me.InvokeAsync("CentinelLookup", New Object() {Parameters}, Me.CentinelLookupOperationCompleted, userState)
        End Sub
        
        Private Sub OnCentinelLookupOperationCompleted(ByVal arg As Object)
            ' The event-args object is built only when a handler is attached.
            If (Not (Me.CentinelLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply is forwarded as the raw Results array along with Error, Cancelled and
                ' UserState.
                RaiseEvent CentinelLookupCompleted(Me, New CentinelLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/SetMethodAsSubscription", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMethodAsSubscription(ByVal Ticket As String, ByVal ReturnNewMethod As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ReturnNewMethodSpecified As Boolean, ByVal UserGuid As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> SetMethodAsSubscriptionResponse
            ' Four values go into the request, but ReturnNewMethodSpecified only controls whether
            ' ReturnNewMethod is written. For example, (ticket, True, False, guid) sends just
            ' Ticket and UserGuid.
            Dim results() As Object = Me.Invoke("SetMethodAsSubscription", New Object() {Ticket, ReturnNewMethod, ReturnNewMethodSpecified, UserGuid})
            ' Returns the deserialized response object, or Nothing for a nil reply element.
            Return CType(results(0),SetMethodAsSubscriptionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginSetMethodAsSubscription(ByVal Ticket As String, ByVal ReturnNewMethod As Boolean, ByVal ReturnNewMethodSpecified As Boolean, ByVal UserGuid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four arguments must stay in the same order as in the blocking call so that each
            ' lines up with its parameter element.
            Return Me.BeginInvoke("SetMethodAsSubscription", New Object() {Ticket, ReturnNewMethod, ReturnNewMethodSpecified, UserGuid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetMethodAsSubscription(ByVal asyncResult As System.IAsyncResult) As SetMethodAsSubscriptionResponse
            ' Must be paired with BeginSetMethodAsSubscription on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),SetMethodAsSubscriptionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetMethodAsSubscriptionAsync(ByVal Ticket As String, ByVal ReturnNewMethod As Boolean, ByVal ReturnNewMethodSpecified As Boolean, ByVal UserGuid As String)
            ' Forwards all four values unchanged, with Nothing as the user state.
            Me.SetMethodAsSubscriptionAsync(Ticket, ReturnNewMethod, ReturnNewMethodSpecified, UserGuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetMethodAsSubscriptionAsync(ByVal Ticket As String, ByVal ReturnNewMethod As Boolean, ByVal ReturnNewMethodSpecified As Boolean, ByVal UserGuid As String, ByVal userState As Object)
            ' Caches the completion delegate for this operation only.
            If (Me.SetMethodAsSubscriptionOperationCompleted Is Nothing) Then
                Me.SetMethodAsSubscriptionOperationCompleted = AddressOf Me.OnSetMethodAsSubscriptionOperationCompleted
            End If
            ' Sends the same four-element array as the blocking call, without blocking.
            Me.InvokeAsync("SetMethodAsSubscription", New Object() {Ticket, ReturnNewMethod, ReturnNewMethodSpecified, UserGuid}, Me.SetMethodAsSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMethodAsSubscriptionOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the response is not unpacked.
            If (Not (Me.SetMethodAsSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failure is reported in Error, not thrown, so handlers see faults only by
                ' checking it.
                RaiseEvent SetMethodAsSubscriptionCompleted(Me, New SetMethodAsSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetSubscriptionMethod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSubscriptionMethod(ByVal UserGUID As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> WSPaymentMethod
            ' Sends only UserGUID and reads a single WSPaymentMethod back.
            Dim results() As Object = Me.Invoke("GetSubscriptionMethod", New Object() {UserGUID})
            ' The return element is nullable, so the result can be Nothing.
            Return CType(results(0),WSPaymentMethod)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSubscriptionMethod(ByVal UserGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same one-argument request without blocking.
            Return Me.BeginInvoke("GetSubscriptionMethod", New Object() {UserGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSubscriptionMethod(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod
            ' EndInvoke throws any failure of the call before the cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WSPaymentMethod)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSubscriptionMethodAsync(ByVal UserGUID As String)
            ' Forwards with a Nothing user state.
            Me.GetSubscriptionMethodAsync(UserGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSubscriptionMethodAsync(ByVal UserGUID As String, ByVal userState As Object)
            ' Caches the completion delegate for this operation on first use.
            If (Me.GetSubscriptionMethodOperationCompleted Is Nothing) Then
                Me.GetSubscriptionMethodOperationCompleted = AddressOf Me.OnGetSubscriptionMethodOperationCompleted
            End If
            ' Begins the non-blocking call with the cached delegate.
            Me.InvokeAsync("GetSubscriptionMethod", New Object() {UserGUID}, Me.GetSubscriptionMethodOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSubscriptionMethodOperationCompleted(ByVal arg As Object)
            ' Completion is ignored when nothing subscribes to GetSubscriptionMethodCompleted.
            If (Not (Me.GetSubscriptionMethodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array on, for the event-args type to cast.
                RaiseEvent GetSubscriptionMethodCompleted(Me, New GetSubscriptionMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AcculynkCheckBin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AcculynkCheckBin(ByVal PaymentTicket As String, ByRef AcculynkCheckBinResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef AcculynkCheckBinResultSpecified As Boolean)
            ' Follows the same ByRef layout as UpdateATMTransaction. One string goes out, and the
            ' result and its presence flag come back at indices 0 and 1.
            Dim results() As Object = Me.Invoke("AcculynkCheckBin", New Object() {PaymentTicket})
            ' A missing result element leaves this False, so check AcculynkCheckBinResultSpecified
            ' before trusting a False value.
            AcculynkCheckBinResult = CType(results(0),Boolean)
            ' Set by the serializer from whether the result element was present in the reply.
            AcculynkCheckBinResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Function BeginAcculynkCheckBin(ByVal PaymentTicket As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only PaymentTicket is sent. The output pair is recovered later by
            ' EndAcculynkCheckBin.
            Return Me.BeginInvoke("AcculynkCheckBin", New Object() {PaymentTicket}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndAcculynkCheckBin(ByVal asyncResult As System.IAsyncResult, ByRef AcculynkCheckBinResult As Boolean, ByRef AcculynkCheckBinResultSpecified As Boolean)
            ' Must be paired with BeginAcculynkCheckBin. Any failure is thrown here and leaves
            ' both ByRef outputs unassigned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same index layout as the blocking method.
            AcculynkCheckBinResult = CType(results(0),Boolean)
            AcculynkCheckBinResultSpecified = CType(results(1),Boolean)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AcculynkCheckBinAsync(ByVal PaymentTicket As String)
            ' Forwards with a Nothing user state.
            Me.AcculynkCheckBinAsync(PaymentTicket, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AcculynkCheckBinAsync(ByVal PaymentTicket As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.AcculynkCheckBinOperationCompleted Is Nothing) Then
                Me.AcculynkCheckBinOperationCompleted = AddressOf Me.OnAcculynkCheckBinOperationCompleted
            End If
            ' Starts the check without blocking. The Boolean pair is delivered through the
            ' completed event, not through ByRef parameters.
            Me.InvokeAsync("AcculynkCheckBin", New Object() {PaymentTicket}, Me.AcculynkCheckBinOperationCompleted, userState)
        End Sub
        
        Private Sub OnAcculynkCheckBinOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the check's outcome is dropped.
            If (Not (Me.AcculynkCheckBinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both the result and its Specified flag are inside Results and are forwarded
                ' together.
                RaiseEvent AcculynkCheckBinCompleted(Me, New AcculynkCheckBinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/RemovePaymentMethod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemovePaymentMethod(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal PaymentTicket As String, ByVal UserGuid As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> RemovePaymentMethodResponse
            ' Password is marked nullable, so Nothing is sent as a nil element. PaymentTicket and
            ' UserGuid lack that attribute, so a Nothing value for either is left out of the
            ' request.
            Dim results() As Object = Me.Invoke("RemovePaymentMethod", New Object() {Password, PaymentTicket, UserGuid})
            ' Returns the deserialized response object, or Nothing when the reply element is nil.
            Return CType(results(0),RemovePaymentMethodResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginRemovePaymentMethod(ByVal Password As String, ByVal PaymentTicket As String, ByVal UserGuid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same three-value order as the blocking call.
            Return Me.BeginInvoke("RemovePaymentMethod", New Object() {Password, PaymentTicket, UserGuid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRemovePaymentMethod(ByVal asyncResult As System.IAsyncResult) As RemovePaymentMethodResponse
            ' Must be paired with BeginRemovePaymentMethod on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemovePaymentMethodResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemovePaymentMethodAsync(ByVal Password As String, ByVal PaymentTicket As String, ByVal UserGuid As String)
            ' Forwards with a Nothing user state.
            Me.RemovePaymentMethodAsync(Password, PaymentTicket, UserGuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemovePaymentMethodAsync(ByVal Password As String, ByVal PaymentTicket As String, ByVal UserGuid As String, ByVal userState As Object)
            ' Caches the completion delegate for this operation.
            If (Me.RemovePaymentMethodOperationCompleted Is Nothing) Then
                Me.RemovePaymentMethodOperationCompleted = AddressOf Me.OnRemovePaymentMethodOperationCompleted
            End If
            ' Begins the removal without blocking. The outcome arrives through
            ' OnRemovePaymentMethodOperationCompleted.
            Me.InvokeAsync("RemovePaymentMethod", New Object() {Password, PaymentTicket, UserGuid}, Me.RemovePaymentMethodOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemovePaymentMethodOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to RemovePaymentMethodCompleted, the response is not unpacked.
            If (Not (Me.RemovePaymentMethodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any fault, and UserState identifies which removal request
                ' finished.
                RaiseEvent RemovePaymentMethodCompleted(Me, New RemovePaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetWeeklyDepositTotalForPaymentMethod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeeklyDepositTotalForPaymentMethod(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal CardNumber As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GetWeeklyDepositTotalResponse
            ' Both arguments are nullable, so Nothing is sent as nil. The reply is returned
            ' exactly as deserialized, with no client-side check.
            Dim results() As Object = Me.Invoke("GetWeeklyDepositTotalForPaymentMethod", New Object() {Password, CardNumber})
            ' The return element is nullable, so the result can be Nothing.
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWeeklyDepositTotalForPaymentMethod(ByVal Password As String, ByVal CardNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Wraps Password and CardNumber in the same order as the blocking call.
            Return Me.BeginInvoke("GetWeeklyDepositTotalForPaymentMethod", New Object() {Password, CardNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWeeklyDepositTotalForPaymentMethod(ByVal asyncResult As System.IAsyncResult) As GetWeeklyDepositTotalResponse
            ' EndInvoke throws any failure of the call before the cast at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWeeklyDepositTotalForPaymentMethodAsync(ByVal Password As String, ByVal CardNumber As String)
            ' Forwards with a Nothing user state.
            Me.GetWeeklyDepositTotalForPaymentMethodAsync(Password, CardNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWeeklyDepositTotalForPaymentMethodAsync(ByVal Password As String, ByVal CardNumber As String, ByVal userState As Object)
            ' Caches the completion delegate for this operation on first use.
            If (Me.GetWeeklyDepositTotalForPaymentMethodOperationCompleted Is Nothing) Then
                Me.GetWeeklyDepositTotalForPaymentMethodOperationCompleted = AddressOf Me.OnGetWeeklyDepositTotalForPaymentMethodOperationCompleted
            End If
            ' Starts the total request without blocking and passes the cached delegate, so the
            ' reply is handed back through InvokeCompletedEventArgs.
            Me.InvokeAsync("GetWeeklyDepositTotalForPaymentMethod", New Object() {Password, CardNumber}, Me.GetWeeklyDepositTotalForPaymentMethodOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
