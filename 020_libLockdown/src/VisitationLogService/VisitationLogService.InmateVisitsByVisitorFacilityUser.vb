' Client-side SOAP calls to a remote visitation log service that fetch visit records for a date
' range, keyed by inmate GUID, visitor ID, facility or user, plus matching queries for removed
' visits. Each operation comes in up to four forms: a blocking call through Invoke, a Begin/End
' pair built on IAsyncResult, and two event-based Async overloads. Every form that sends a request
' packs its arguments into an object array in the exact order of the method's parameters, and
' sends it under the operation name. The reply's first element is cast to RemoteEntityVisit() or,
' for the v2 operations, RemoteVisits(). The event path reuses one SendOrPostCallback field per
' operation, which forwards completion to a private handler that raises the matching Completed
' event.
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
        Public Function EndGetRemovedInmateVisitsByInmateGUID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' EndInvoke blocks until the call tied to asyncResult finishes and rethrows any SOAP
            ' fault or transport error it hit. asyncResult must come from BeginInvoke for this
            ' same operation on this same instance, and each one can be ended only once.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the reply holds the return value. It can be Nothing when the response
            ' carries no array, so callers should test for Nothing as well as for zero length. A
            ' reply of another shape makes CType throw InvalidCastException at run time.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByInmateGUIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so this request cannot be singled out later through
            ' CancelAsync, and its Completed event carries no caller context.
            Me.GetRemovedInmateVisitsByInmateGUIDAsync(SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByInmateGUIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is created on first use and then kept in the field, so later calls
            ' reuse it instead of building a new one each time.
            If (Me.GetRemovedInmateVisitsByInmateGUIDOperationCompleted Is Nothing) Then
                Me.GetRemovedInmateVisitsByInmateGUIDOperationCompleted = AddressOf Me.OnGetRemovedInmateVisitsByInmateGUIDOperationCompleted
            End If
            ' InvokeAsync returns at once. The library posts completion through the
            ' synchronization context captured here, so on a UI thread the Completed event is
            ' raised back on that thread. The library requires a non-Nothing userState to be
            ' distinct from the userState of every call still pending on this instance.
            Me.InvokeAsync("GetRemovedInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, TokenCredentials}, Me.GetRemovedInmateVisitsByInmateGUIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRemovedInmateVisitsByInmateGUIDOperationCompleted(ByVal arg As Object)
            ' The Completed event's backing field is Nothing when no handler is attached. In that
            ' case the results, any error and the cancellation flag are not passed on anywhere.
            If (Not (Me.GetRemovedInmateVisitsByInmateGUIDCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on whole, together with Error, Cancelled and the
                ' caller's UserState. Element 0 holds the visits only when Error is Nothing and
                ' Cancelled is False.
                RaiseEvent GetRemovedInmateVisitsByInmateGUIDCompleted(Me, New GetRemovedInmateVisitsByInmateGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetInmateVisitsByVisitor"& _ 
            "ID", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' Invoke sends the request synchronously, using the SOAPAction and namespaces from the
            ' attribute. Because the parameter style is Wrapped, the arguments are serialized as
            ' child elements of one wrapper element named after the method. For example, the array
            ' holds seven entries, with VisitorID at index 2, OnlyActive at 5 and TokenCredentials
            ' at 6. Reordering the entries would pair values with the wrong elements. Date
            ' arguments go out as xs:dateTime, and their Kind decides whether an offset is
            ' written.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials})
            ' The cast type must match the declared return type, because the response is
            ' deserialized against that type.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns immediately. The callback, if given, runs on a worker thread
            ' rather than on the caller's thread. Every Begin call must later be paired with
            ' EndGetInmateVisitsByVisitorID, or its result and any error are never collected.
            Return Me.BeginInvoke("GetInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByVisitorID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Calling this before the request completes blocks the current thread until the
            ' response or an error arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' A shortcut that forwards to the full overload with no userState, so the event
            ' handler sees Nothing in UserState.
            Me.GetInmateVisitsByVisitorIDAsync(SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Same one-time delegate setup as the other Async methods, scoped to this operation's
            ' own field.
            If (Me.GetInmateVisitsByVisitorIDOperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByVisitorIDOperationCompleted = AddressOf Me.OnGetInmateVisitsByVisitorIDOperationCompleted
            End If
            ' The argument array here must mirror the synchronous form exactly, seven entries in
            ' the same order, because both forms are serialized against the same method
            ' description.
            Me.InvokeAsync("GetInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByVisitorIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInmateVisitsByVisitorIDOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when no handler is subscribed, so a caller of the Async overloads
            ' who expects results must subscribe before the call completes.
            If (Not (Me.GetInmateVisitsByVisitorIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event arguments from the library's InvokeCompletedEventArgs and
                ' raises them with this proxy as sender.
                RaiseEvent GetInmateVisitsByVisitorIDCompleted(Me, New GetInmateVisitsByVisitorIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetRemovedInmateVisitsB"& _ 
            "yVisitorID", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemovedInmateVisitsByVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' Unlike GetInmateVisitsByVisitorID, this removed-visits query takes no OnlyActive
            ' flag, so the array has six entries: SecurityToken, FacilityCardCode, VisitorID,
            ' StartDate, EndDate, TokenCredentials.
            Dim results() As Object = Me.Invoke("GetRemovedInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetRemovedInmateVisitsByVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-entry order as the blocking call. callback and asyncState pass through to
            ' the IAsyncResult and are not sent to the server.
            Return Me.BeginInvoke("GetRemovedInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRemovedInmateVisitsByVisitorID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Rethrows any server fault raised during the call, so wrap this call, not the Begin
            ' call, when handling SOAP errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with a Nothing userState. The request still runs and the Completed event
            ' still fires for subscribers.
            Me.GetRemovedInmateVisitsByVisitorIDAsync(SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The field stays set for the lifetime of the instance, so this branch runs only for
            ' the first Async call of this operation.
            If (Me.GetRemovedInmateVisitsByVisitorIDOperationCompleted Is Nothing) Then
                Me.GetRemovedInmateVisitsByVisitorIDOperationCompleted = AddressOf Me.OnGetRemovedInmateVisitsByVisitorIDOperationCompleted
            End If
            ' The completion delegate and userState travel with the request. userState comes back
            ' unchanged in the event arguments.
            Me.InvokeAsync("GetRemovedInmateVisitsByVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials}, Me.GetRemovedInmateVisitsByVisitorIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRemovedInmateVisitsByVisitorIDOperationCompleted(ByVal arg As Object)
            ' The event's backing field is read once for the Nothing test. Handlers attached after
            ' this check still miss this completion.
            If (Not (Me.GetRemovedInmateVisitsByVisitorIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync was called with this request's userState
                ' before it finished.
                RaiseEvent GetRemovedInmateVisitsByVisitorIDCompleted(Me, New GetRemovedInmateVisitsByVisitorIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetInmateVisitsByFacili"& _ 
            "ty", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' The facility query has no person key, so the array is six entries: the two leading
            ' strings, the two dates, OnlyActive and TokenCredentials.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials})
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Dropping the ID shifts every later position. StartDate is at index 2 here, not 3 as
            ' in the visitor and user queries.
            Return Me.BeginInvoke("GetInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByFacility(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Returns Nothing rather than an empty array if the reply holds no visit elements, as
            ' with the other End methods.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the seven-argument overload. This form can be called repeatedly, since
            ' Nothing is not tracked as a pending userState.
            Me.GetInmateVisitsByFacilityAsync(SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily binds OnGetInmateVisitsByFacilityOperationCompleted once per proxy instance.
            If (Me.GetInmateVisitsByFacilityOperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByFacilityOperationCompleted = AddressOf Me.OnGetInmateVisitsByFacilityOperationCompleted
            End If
            ' Uses the same six-entry order as the blocking call, and completion is routed through
            ' the captured context.
            Me.InvokeAsync("GetInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByFacilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInmateVisitsByFacilityOperationCompleted(ByVal arg As Object)
            ' With no subscribers, completion is dropped silently.
            If (Not (Me.GetInmateVisitsByFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the typed arguments class differs from the sibling handlers. The Results
                ' array is forwarded without inspection.
                RaiseEvent GetInmateVisitsByFacilityCompleted(Me, New GetInmateVisitsByFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetRemovedInmateVisitsByFa"& _ 
            "cility", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemovedInmateVisitsByFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' The smallest request in this file: five entries, with no person key and no
            ' OnlyActive flag.
            Dim results() As Object = Me.Invoke("GetRemovedInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetRemovedInmateVisitsByFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is what EndGetRemovedInmateVisitsByFacility expects.
            ' Passing one from another operation makes EndInvoke fail.
            Return Me.BeginInvoke("GetRemovedInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRemovedInmateVisitsByFacility(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Blocks until the call completes if it has not finished, then returns element 0 of
            ' the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with userState Nothing, so CancelAsync cannot target this request.
            Me.GetRemovedInmateVisitsByFacilityAsync(SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' One-time creation of the delegate, kept for later calls on this instance.
            If (Me.GetRemovedInmateVisitsByFacilityOperationCompleted Is Nothing) Then
                Me.GetRemovedInmateVisitsByFacilityOperationCompleted = AddressOf Me.OnGetRemovedInmateVisitsByFacilityOperationCompleted
            End If
            ' The same five-entry array as the blocking form. InvokeAsync returns before any
            ' network work finishes.
            Me.InvokeAsync("GetRemovedInmateVisitsByFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, Me.GetRemovedInmateVisitsByFacilityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRemovedInmateVisitsByFacilityOperationCompleted(ByVal arg As Object)
            ' Skips event creation when nothing is listening.
            If (Not (Me.GetRemovedInmateVisitsByFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds any fault from the call and is forwarded without being thrown, so
                ' handlers must check it themselves.
                RaiseEvent GetRemovedInmateVisitsByFacilityCompleted(Me, New GetRemovedInmateVisitsByFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetInmateVisitsByUser", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' UserID is an Integer at index 2, the same slot VisitorID takes in the visitor query,
            ' followed by the dates, OnlyActive and TokenCredentials, for seven entries.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials})
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the same seven values plus callback and asyncState, and only
            ' the seven are sent.
            Return Me.BeginInvoke("GetInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByUser(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Any fault raised by the server during the call surfaces here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the overload with userState, passing Nothing.
            Me.GetInmateVisitsByUserAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Initialized on first use and reused afterwards. Two threads racing here can each
            ' assign a delegate, and both target the same handler.
            If (Me.GetInmateVisitsByUserOperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByUserOperationCompleted = AddressOf Me.OnGetInmateVisitsByUserOperationCompleted
            End If
            ' The order here must match GetInmateVisitsByUser entry for entry.
            Me.InvokeAsync("GetInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInmateVisitsByUserOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event, and any error is not surfaced.
            If (Not (Me.GetInmateVisitsByUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through the synchronization context captured at InvokeAsync time.
                RaiseEvent GetInmateVisitsByUserCompleted(Me, New GetInmateVisitsByUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetRemovedInmateVisitsByUs"& _ 
            "er", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemovedInmateVisitsByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' The removed-visits form for users omits OnlyActive, giving six entries with UserID
            ' at index 2.
            Dim results() As Object = Me.Invoke("GetRemovedInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetRemovedInmateVisitsByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-entry layout as the blocking call. The caller's asyncState comes back
            ' through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetRemovedInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRemovedInmateVisitsByUser(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Ends the Begin call and casts element 0 to RemoteEntityVisit().
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Convenience overload with no caller state.
            Me.GetRemovedInmateVisitsByUserAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily binds OnGetRemovedInmateVisitsByUserOperationCompleted.
            If (Me.GetRemovedInmateVisitsByUserOperationCompleted Is Nothing) Then
                Me.GetRemovedInmateVisitsByUserOperationCompleted = AddressOf Me.OnGetRemovedInmateVisitsByUserOperationCompleted
            End If
            ' Six entries in the same order as the synchronous call. A non-Nothing userState must
            ' be unique among the calls still pending.
            Me.InvokeAsync("GetRemovedInmateVisitsByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetRemovedInmateVisitsByUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRemovedInmateVisitsByUserOperationCompleted(ByVal arg As Object)
            ' Raises the event only when at least one handler is attached.
            If (Not (Me.GetRemovedInmateVisitsByUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState into the operation-specific
                ' arguments.
                RaiseEvent GetRemovedInmateVisitsByUserCompleted(Me, New GetRemovedInmateVisitsByUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetInmateVisitsByInmateGU"& _ 
            "IDv2", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByInmateGUIDv2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' The v2 queries return RemoteVisits() instead of RemoteEntityVisit(), while their
            ' parameters match the original query in count and order: seven entries with
            ' InmateGUID at index 2, serialized as a GUID string.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByInmateGUIDv2", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials})
            ' This cast must stay RemoteVisits(). Casting to RemoteEntityVisit() would throw,
            ' because the reply is deserialized against the declared return type.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByInmateGUIDv2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the v2 inmate query. Its result can only be read through
            ' EndGetInmateVisitsByInmateGUIDv2.
            Return Me.BeginInvoke("GetInmateVisitsByInmateGUIDv2", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByInmateGUIDv2(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' The cast here has the same RemoteVisits() type as the synchronous v2 call, and
            ' Nothing passes through when the reply holds no array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByInmateGUIDv2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with a Nothing userState.
            Me.GetInmateVisitsByInmateGUIDv2Async(SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByInmateGUIDv2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' One delegate per operation, created on the first Async call.
            If (Me.GetInmateVisitsByInmateGUIDv2OperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByInmateGUIDv2OperationCompleted = AddressOf Me.OnGetInmateVisitsByInmateGUIDv2OperationCompleted
            End If
            ' The seven-entry array matches the blocking v2 call. Completion goes to
            ' OnGetInmateVisitsByInmateGUIDv2OperationCompleted.
            Me.InvokeAsync("GetInmateVisitsByInmateGUIDv2", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByInmateGUIDv2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInmateVisitsByInmateGUIDv2OperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is subscribed.
            If (Not (Me.GetInmateVisitsByInmateGUIDv2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is forwarded as is, and element 0 holds RemoteVisits() only when the
                ' call succeeded and was not cancelled.
                RaiseEvent GetInmateVisitsByInmateGUIDv2Completed(Me, New GetInmateVisitsByInmateGUIDv2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://visitation.example/Services/VisitationLogService/GetInmateVisitsByVisitorID"& _ 
            "v2", RequestNamespace:="http://visitation.example/Services/VisitationLogService", ResponseNamespace:="http://visitation.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByVisitorIDv2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' The visitor v2 query takes the same seven arguments as GetInmateVisitsByVisitorID,
            ' with VisitorID at index 2, but returns RemoteVisits().
            Dim results() As Object = Me.Invoke("GetInmateVisitsByVisitorIDv2", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials})
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByVisitorIDv2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form for the visitor v2 query must be paired with
            ' EndGetInmateVisitsByVisitorIDv2.
            Return Me.BeginInvoke("GetInmateVisitsByVisitorIDv2", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByVisitorIDv2(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Rethrows any call error, then casts element 0 to RemoteVisits().
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitorIDv2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the full overload with userState Nothing.
            Me.GetInmateVisitsByVisitorIDv2Async(SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitorIDv2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the completion delegate once and reuses it for every later v2 visitor call on
            ' this instance.
            If (Me.GetInmateVisitsByVisitorIDv2OperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByVisitorIDv2OperationCompleted = AddressOf Me.OnGetInmateVisitsByVisitorIDv2OperationCompleted
            End If
            ' Same seven-entry array as the synchronous v2 visitor call. The request runs in the
            ' background and reports through OnGetInmateVisitsByVisitorIDv2OperationCompleted.
            Me.InvokeAsync("GetInmateVisitsByVisitorIDv2", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByVisitorIDv2OperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
