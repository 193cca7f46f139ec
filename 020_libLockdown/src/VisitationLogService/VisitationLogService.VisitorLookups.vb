' Exposes nine SOAP operations of the visitation log web service, each as a blocking call, a
' Begin/End pair and an event-based Async call with its own completion handler. All three forms
' hand the same ordered parameter array to the inherited protocol methods (Invoke,
' BeginInvoke/EndInvoke, InvokeAsync). Those methods serialize the array into a document/literal
' wrapped request and return the decoded response as an object array whose first element is the
' result. The Async form creates one callback delegate per operation on first use and keeps it in
' a field, and that callback turns the library's completion data into the operation's typed event.
' Every operation sends the security token, facility card code and token credentials; two take a
' RemoteVisitor and return a save response, and the other seven return RemoteVisitor arrays.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitationLogService
    
    Partial Public Class VisitationLogService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetInmateVisitsByUserV2Completed As GetInmateVisitsByUserV2CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/CreateVisitor", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Invoke finds this method's SOAP metadata by the name string, so the string must stay
            ' identical to the method name. The array order must match the declared parameters,
            ' because the elements are written by position as children of the wrapped request
            ' element. The call blocks the calling thread until the response arrives, and a SOAP
            ' fault from the server is thrown as a SoapException.
            Dim results() As Object = Me.Invoke("CreateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials})
            ' results(0) holds the deserialized return element; later entries would only appear
            ' for out or ByRef parameters, which this operation lacks. If the response carries no
            ' result element, results(0) is Nothing and CType passes Nothing through rather than
            ' throwing.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. callback is invoked
            ' when the response is ready, on a worker thread rather than the caller's, and
            ' asyncState comes back through the returned IAsyncResult's AsyncState property.
            Return Me.BeginInvoke("CreateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateVisitor(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            ' EndInvoke blocks if the request is still running and rethrows any transport error or
            ' SOAP fault raised during the asynchronous call, so failures surface here and not at
            ' BeginCreateVisitor. It needs the IAsyncResult that BeginCreateVisitor returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents)
            ' With Nothing as userState the completion handler receives Nothing in UserState, so
            ' it cannot tell this call apart from other CreateVisitor calls still in flight; pass
            ' a distinct object when several may overlap.
            Me.CreateVisitorAsync(SecurityToken, FacilityCardCode, rVisitor, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The SendOrPostCallback is created on the first Async call and kept in the field, so
            ' every later call reuses the same delegate instead of allocating a new one.
            If (Me.CreateVisitorOperationCompleted Is Nothing) Then
                Me.CreateVisitorOperationCompleted = AddressOf Me.OnCreateVisitorOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The callback, and with it
            ' the CreateVisitorCompleted event, therefore runs on that context, for example the UI
            ' thread of a forms application, rather than on a worker thread.
            Me.InvokeAsync("CreateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, Me.CreateVisitorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished CreateVisitorAsync call and republishes the library's
        ''' untyped completion data as the typed CreateVisitorCompleted event.
        ''' </summary>
        Private Sub OnCreateVisitorOperationCompleted(ByVal arg As Object)
            ' CreateVisitorCompletedEvent is the hidden delegate field Visual Basic generates
            ' behind the CreateVisitorCompleted event. It is Nothing while no handler is attached,
            ' and in that case no event arguments are built at all.
            If (Not (Me.CreateVisitorCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for calls started through CreateVisitorAsync; any other argument type would
                ' throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same kind of object array whose element 0 the synchronous form
                ' returns. Error holds the exception when the call failed, Cancelled reports a
                ' call stopped through CancelAsync, and UserState is the object given to
                ' CreateVisitorAsync.
                RaiseEvent CreateVisitorCompleted(Me, New CreateVisitorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/UpdateVisitor", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' The request has the same shape as CreateVisitor's and differs only in the operation
            ' name and the SOAP action in the attribute above, which together select the server
            ' operation.
            Dim results() As Object = Me.Invoke("UpdateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials})
            ' Returns the same response type as CreateVisitor, so one piece of calling code can
            ' check the outcome of either. A Nothing result means the response carried no result
            ' element.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each BeginUpdateVisitor call should be paired with one EndUpdateVisitor call on the
            ' returned IAsyncResult, since that End call is the only way the Begin/End form
            ' delivers the response or its error.
            Return Me.BeginInvoke("UpdateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateVisitor(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents)
            ' Convenience overload that forwards with Nothing as userState; the five-argument
            ' overload does all the work.
            Me.UpdateVisitorAsync(SecurityToken, FacilityCardCode, rVisitor, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The check keeps a single delegate for each proxy instance, and every
            ' UpdateVisitorAsync call reuses it. Assigning it twice would be harmless, since both
            ' delegates point at the same handler.
            If (Me.UpdateVisitorOperationCompleted Is Nothing) Then
                Me.UpdateVisitorOperationCompleted = AddressOf Me.OnUpdateVisitorOperationCompleted
            End If
            ' Returns before the request completes. The outcome arrives only through
            ' UpdateVisitorCompleted, so a handler attached after completion never sees this call.
            Me.InvokeAsync("UpdateVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, Me.UpdateVisitorOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateVisitorOperationCompleted(ByVal arg As Object)
            ' Skips building UpdateVisitorCompletedEventArgs when nobody listens, since RaiseEvent
            ' would do nothing in that case anyway.
            If (Not (Me.UpdateVisitorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled first, since a failed or cancelled
                ' call has no response to read.
                RaiseEvent UpdateVisitorCompleted(Me, New UpdateVisitorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromDLNumber", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromDLNumber(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' XmlSerializer produces Nothing when the response omits the array element and an
            ' empty array when the element is present with no items, so callers of this lookup
            ' should handle both.
            Dim results() As Object = Me.Invoke("GetVisitorsFromDLNumber", New Object() {SecurityToken, FacilityCardCode, DLNumber, TokenCredentials})
            ' The cast needs results(0) to be a RemoteVisitor array. XmlSerializer builds the
            ' array with that element type, so no conversion of individual items happens here.
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromDLNumber(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' DLNumber travels as a plain string in third position, exactly as in the synchronous
            ' call, so both forms reach the same server operation with the same request.
            Return Me.BeginInvoke("GetVisitorsFromDLNumber", New Object() {SecurityToken, FacilityCardCode, DLNumber, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromDLNumber(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            ' A server fault raised while this lookup ran is thrown here as a SoapException, not
            ' from BeginGetVisitorsFromDLNumber.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromDLNumberAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromDLNumberAsync(SecurityToken, FacilityCardCode, DLNumber, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromDLNumberAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitorsFromDLNumberOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromDLNumberOperationCompleted = AddressOf Me.OnGetVisitorsFromDLNumberOperationCompleted
            End If
            ' userState travels with the request and comes back unchanged in the completion event.
            ' This lets a handler match each result to the lookup that produced it when several
            ' are pending.
            Me.InvokeAsync("GetVisitorsFromDLNumber", New Object() {SecurityToken, FacilityCardCode, DLNumber, TokenCredentials}, Me.GetVisitorsFromDLNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromDLNumberOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of GetVisitorsFromDLNumberCompleted; with no subscriber,
            ' the completion data is dropped and the response is never exposed.
            If (Not (Me.GetVisitorsFromDLNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the untyped Results array together with the error,
                ' the cancel flag and the userState, all unchanged.
                RaiseEvent GetVisitorsFromDLNumberCompleted(Me, New GetVisitorsFromDLNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromDLNumberAndState", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromDLNumberAndState(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal DLState As String, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' DLState sits between DLNumber and TokenCredentials in the array. Moving it would
            ' misalign the wrapped request's child elements with the parameters the service
            ' expects.
            Dim results() As Object = Me.Invoke("GetVisitorsFromDLNumberAndState", New Object() {SecurityToken, FacilityCardCode, DLNumber, DLState, TokenCredentials})
            ' As with the other lookups, both Nothing and an empty array are possible results.
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromDLNumberAndState(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal DLState As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five service parameters go into the array, while callback and asyncState are
            ' passed separately. Only the array is serialized; the other two stay on the client.
            Return Me.BeginInvoke("GetVisitorsFromDLNumberAndState", New Object() {SecurityToken, FacilityCardCode, DLNumber, DLState, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromDLNumberAndState(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            ' Waits for GetVisitorsFromDLNumberAndState to finish if it has not yet. Calling this
            ' from the Begin callback does not block, because the response is already in.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromDLNumberAndStateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal DLState As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromDLNumberAndStateAsync(SecurityToken, FacilityCardCode, DLNumber, DLState, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromDLNumberAndStateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal DLNumber As String, ByVal DLState As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitorsFromDLNumberAndStateOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromDLNumberAndStateOperationCompleted = AddressOf Me.OnGetVisitorsFromDLNumberAndStateOperationCompleted
            End If
            ' The array built here must list the same five values, in the same order, as the
            ' synchronous and Begin forms, since all three forms target one server operation.
            Me.InvokeAsync("GetVisitorsFromDLNumberAndState", New Object() {SecurityToken, FacilityCardCode, DLNumber, DLState, TokenCredentials}, Me.GetVisitorsFromDLNumberAndStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromDLNumberAndStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitorsFromDLNumberAndStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured by GetVisitorsFromDLNumberAndStateAsync, so
                ' handlers may touch UI controls when the call started on the UI thread.
                RaiseEvent GetVisitorsFromDLNumberAndStateCompleted(Me, New GetVisitorsFromDLNumberAndStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromName", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromName(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' LastName is the only search value besides the credential fields. This method sends
            ' it untouched, with no trimming or case change.
            Dim results() As Object = Me.Invoke("GetVisitorsFromName", New Object() {SecurityToken, FacilityCardCode, LastName, TokenCredentials})
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromName(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitorsFromName", New Object() {SecurityToken, FacilityCardCode, LastName, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromName(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            ' Reads the response of the request begun by BeginGetVisitorsFromName, waiting for it
            ' first when it has not arrived yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromNameAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromNameAsync(SecurityToken, FacilityCardCode, LastName, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromNameAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Each operation keeps its own callback field, so GetVisitorsFromName completions are
            ' never routed to another operation's event.
            If (Me.GetVisitorsFromNameOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromNameOperationCompleted = AddressOf Me.OnGetVisitorsFromNameOperationCompleted
            End If
            Me.InvokeAsync("GetVisitorsFromName", New Object() {SecurityToken, FacilityCardCode, LastName, TokenCredentials}, Me.GetVisitorsFromNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitorsFromNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitorsFromNameCompleted(Me, New GetVisitorsFromNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromFacilityCardCode", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromFacilityCardCode(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' Only three values are sent, so the array has three elements; the facility card code
            ' is the only value here besides SecurityToken and TokenCredentials.
            Dim results() As Object = Me.Invoke("GetVisitorsFromFacilityCardCode", New Object() {SecurityToken, FacilityCardCode, TokenCredentials})
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromFacilityCardCode(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitorsFromFacilityCardCode", New Object() {SecurityToken, FacilityCardCode, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromFacilityCardCode(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromFacilityCardCodeAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromFacilityCardCodeAsync(SecurityToken, FacilityCardCode, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromFacilityCardCodeAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitorsFromFacilityCardCodeOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromFacilityCardCodeOperationCompleted = AddressOf Me.OnGetVisitorsFromFacilityCardCodeOperationCompleted
            End If
            ' Several GetVisitorsFromFacilityCardCodeAsync calls can be in flight on one proxy,
            ' and each raises its own completion event carrying its own userState.
            Me.InvokeAsync("GetVisitorsFromFacilityCardCode", New Object() {SecurityToken, FacilityCardCode, TokenCredentials}, Me.GetVisitorsFromFacilityCardCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromFacilityCardCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitorsFromFacilityCardCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitorsFromFacilityCardCodeCompleted(Me, New GetVisitorsFromFacilityCardCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromFacilityCardCodeByDate", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromFacilityCardCodeByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' StartDate and EndDate are boxed into the array, and XmlSerializer writes them as
            ' xs:dateTime. Their DateTimeKind decides whether a zone offset is included, so Local,
            ' Utc and Unspecified values of the same clock time can reach the server differently.
            Dim results() As Object = Me.Invoke("GetVisitorsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromFacilityCardCodeByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The dates are copied when boxed into the array, so changing the caller's variables
            ' after BeginGetVisitorsFromFacilityCardCodeByDate returns does not alter the request.
            Return Me.BeginInvoke("GetVisitorsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromFacilityCardCodeByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromFacilityCardCodeByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromFacilityCardCodeByDateAsync(SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromFacilityCardCodeByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitorsFromFacilityCardCodeByDateOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromFacilityCardCodeByDateOperationCompleted = AddressOf Me.OnGetVisitorsFromFacilityCardCodeByDateOperationCompleted
            End If
            ' The array order here, the facility code and then the two dates, must match the
            ' synchronous form, because every form serializes the array against the same method
            ' description looked up by name.
            Me.InvokeAsync("GetVisitorsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, Me.GetVisitorsFromFacilityCardCodeByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromFacilityCardCodeByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitorsFromFacilityCardCodeByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments pass the boxed Results array through unchanged, so the
                ' handler sees the same visitor data the synchronous method would have returned.
                RaiseEvent GetVisitorsFromFacilityCardCodeByDateCompleted(Me, New GetVisitorsFromFacilityCardCodeByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromUserAtFacilty", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromUserAtFacilty(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' The operation name string must match this method's name exactly, spelling included,
            ' because Invoke finds the method's SOAP metadata by that name; renaming one without
            ' the other breaks the call.
            Dim results() As Object = Me.Invoke("GetVisitorsFromUserAtFacilty", New Object() {SecurityToken, FacilityCardCode, UserID, TokenCredentials})
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromUserAtFacilty(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' UserID is boxed as an Integer and serialized as an xs:int element. There is no range
            ' check on the client, so any Integer value is sent as is.
            Return Me.BeginInvoke("GetVisitorsFromUserAtFacilty", New Object() {SecurityToken, FacilityCardCode, UserID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromUserAtFacilty(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromUserAtFaciltyAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromUserAtFaciltyAsync(SecurityToken, FacilityCardCode, UserID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromUserAtFaciltyAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitorsFromUserAtFaciltyOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromUserAtFaciltyOperationCompleted = AddressOf Me.OnGetVisitorsFromUserAtFaciltyOperationCompleted
            End If
            ' The operation name here uses the same spelling as the synchronous and Begin forms. A
            ' mismatch would stop InvokeAsync from finding the method's metadata.
            Me.InvokeAsync("GetVisitorsFromUserAtFacilty", New Object() {SecurityToken, FacilityCardCode, UserID, TokenCredentials}, Me.GetVisitorsFromUserAtFaciltyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromUserAtFaciltyOperationCompleted(ByVal arg As Object)
            ' Completion is reported only through the event, since
            ' GetVisitorsFromUserAtFaciltyAsync returns nothing. A call made without a subscribed
            ' handler has no observable result.
            If (Not (Me.GetVisitorsFromUserAtFaciltyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitorsFromUserAtFaciltyCompleted(Me, New GetVisitorsFromUserAtFaciltyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/Services/VisitationLogService/GetVisitorsFromUserAtFaciltyByDate", RequestNamespace:="http://soap.example/Services/VisitationLogService", ResponseNamespace:="http://soap.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromUserAtFaciltyByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor()
            ' Six values go out, UserID first and then the start and end dates, matching the
            ' declared parameter order. The date range is sent as given, with no client-side check
            ' that StartDate precedes EndDate.
            Dim results() As Object = Me.Invoke("GetVisitorsFromUserAtFaciltyByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitorsFromUserAtFaciltyByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback runs once the response for this user and date range is in.
            ' EndGetVisitorsFromUserAtFaciltyByDate should be called from it, or later, to obtain
            ' the array.
            Return Me.BeginInvoke("GetVisitorsFromUserAtFaciltyByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitorsFromUserAtFaciltyByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromUserAtFaciltyByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState, which suits a single outstanding lookup;
            ' overlapping calls need the overload taking userState to be told apart.
            Me.GetVisitorsFromUserAtFaciltyByDateAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitorsFromUserAtFaciltyByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The handler is wired on first use; later calls find the field already set and skip
            ' the assignment.
            If (Me.GetVisitorsFromUserAtFaciltyByDateOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromUserAtFaciltyByDateOperationCompleted = AddressOf Me.OnGetVisitorsFromUserAtFaciltyByDateOperationCompleted
            End If
            Me.InvokeAsync("GetVisitorsFromUserAtFaciltyByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitorsFromUserAtFaciltyByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitorsFromUserAtFaciltyByDateOperationCompleted(ByVal arg As Object)
            ' The null test on the backing field means the typed arguments cost nothing when no
            ' handler is attached, where RaiseEvent alone would silently skip anyway.
            If (Not (Me.GetVisitorsFromUserAtFaciltyByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This is the last step of the event-based path: the typed
                ' GetVisitorsFromUserAtFaciltyByDateCompleted event reaches handlers with the
                ' result array, any error, the cancel flag and the caller's userState.
                RaiseEvent GetVisitorsFromUserAtFaciltyByDateCompleted(Me, New GetVisitorsFromUserAtFaciltyByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
