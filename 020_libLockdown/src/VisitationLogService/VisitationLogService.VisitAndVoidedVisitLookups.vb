' Client-side SOAP calls that look up visit records, and voided visit records, on a remote
' visitation log web service. The lookups filter by visitor, visit number, badge number, user and
' date range. Each operation is offered in three calling styles built on the
' SoapHttpClientProtocol base: a blocking method over Invoke, a Begin/End pair over BeginInvoke
' and EndInvoke, and event-based Async overloads over InvokeAsync. In the event style, the Async
' method lazily stores a per-operation callback delegate that the base class calls when the reply
' arrives; that callback wraps the outcome in a typed completed-event args object and raises the
' matching Completed event. Every call sends its arguments as an object array ordered like the
' method's own parameters and reads the reply payload from index zero of the returned array.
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
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync for the by-visitor-and-user-by-date query. The
        ''' base class passes it an InvokeCompletedEventArgs boxed as Object, which is why the
        ''' parameter is untyped and a cast follows.
        ''' </summary>
        Private Sub OnGetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted(ByVal arg As Object)
            ' GetVisitsByVisitorAndUserFromFacilityByDateCompletedEvent is the hidden backing
            ' field Visual Basic creates for the event, and it is Nothing while no handler is
            ' attached. In that case the finished reply, including any error it carries, is
            ' dropped without notice.
            If (Not (Me.GetVisitsByVisitorAndUserFromFacilityByDateCompletedEvent) Is Nothing) Then
                ' The cast is needed because the Results, Error, Cancelled and UserState values
                ' that the typed args require exist only on InvokeCompletedEventArgs, not on the
                ' Object the callback receives.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole rather than unwrapped, so the typed args class is what
                ' picks the payload out of it. Any fault from the call travels in Error instead of
                ' being thrown here, so handlers must check it before reading the result.
                RaiseEvent GetVisitsByVisitorAndUserFromFacilityByDateCompleted(Me, New GetVisitsByVisitorAndUserFromFacilityByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsFromVisitor", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsFromVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Invoke finds this method by the name string and reads its
            ' SoapDocumentMethodAttribute to build a wrapped, literal request. It then blocks
            ' until the reply arrives; a SOAP fault or transport failure surfaces as an exception
            ' from this line. The string must stay equal to the method name, and the array must
            ' list the arguments in parameter order, or the request is built from the wrong method
            ' or maps values to the wrong elements.
            Dim results() As Object = Me.Invoke("GetVisitsFromVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials})
            ' Element zero of the returned array holds the deserialized return value, and the cast
            ' matches the declared array return type.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsFromVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as GetVisitsFromVisitor without blocking and returns at
            ' once. The callback runs when the reply is ready, and asyncState comes back on the
            ' IAsyncResult. That IAsyncResult must later be passed to EndGetVisitsFromVisitor to
            ' collect the result.
            Return Me.BeginInvoke("GetVisitsFromVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsFromVisitor(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' EndInvoke waits if the call has not finished yet and rethrows any fault the call
            ' produced. Errors from a request started by BeginGetVisitsFromVisitor therefore
            ' appear here, not at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The payload sits at index zero, exactly as in the blocking GetVisitsFromVisitor, so
            ' both paths return the same shape.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents)
            ' Shortcut overload that passes Nothing as userState. Callers that start several
            ' GetVisitsFromVisitor requests at once should use the other overload, so that each
            ' completion can be told apart by its UserState.
            Me.GetVisitsFromVisitorAsync(SecurityToken, FacilityCardCode, rVisitor, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The callback delegate is created on first use only and then reused by every later
            ' call on this instance, so repeated calls do not build a new delegate each time.
            If (Me.GetVisitsFromVisitorOperationCompleted Is Nothing) Then
                Me.GetVisitsFromVisitorOperationCompleted = AddressOf Me.OnGetVisitsFromVisitorOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply arrives, the base class posts
            ' OnGetVisitsFromVisitorOperationCompleted through the synchronization context current
            ' at this call, so in a UI application the Completed event fires on the thread that
            ' started the request.
            Me.InvokeAsync("GetVisitsFromVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, TokenCredentials}, Me.GetVisitsFromVisitorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion into the GetVisitsFromVisitorCompleted event
        ''' used by the event-based overloads above.
        ''' </summary>
        Private Sub OnGetVisitsFromVisitorOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed, and the outcome of that request, success
            ' or failure, is then lost.
            If (Not (Me.GetVisitsFromVisitorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cancelled flag and user state are forwarded unchanged, so a handler sees the
                ' same userState object that was given to GetVisitsFromVisitorAsync.
                RaiseEvent GetVisitsFromVisitorCompleted(Me, New GetVisitsFromVisitorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsFromVisitorByDate", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsFromVisitorByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Same request shape as GetVisitsFromVisitor, with StartDate and EndDate inserted
            ' after the visitor. Date is a value type, so a range the caller never set is sent as
            ' the type's default value rather than left out.
            Dim results() As Object = Me.Invoke("GetVisitsFromVisitorByDate", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials})
            ' The reply is read as an array of RemoteVisits, the same payload type as the undated
            ' visitor lookup.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsFromVisitorByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The object array here must keep the same six-element order as the blocking
            ' GetVisitsFromVisitorByDate, because both build the request from the same method
            ' description.
            Return Me.BeginInvoke("GetVisitsFromVisitorByDate", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsFromVisitorByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Any fault from a request started by BeginGetVisitsFromVisitorByDate is rethrown at
            ' this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitorByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the fuller overload with a Nothing user state; the dates are passed
            ' through without any check on their order.
            Me.GetVisitsFromVisitorByDateAsync(SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitorByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily binds the shared completion delegate for this operation, which every later
            ' call on this instance reuses.
            If (Me.GetVisitsFromVisitorByDateOperationCompleted Is Nothing) Then
                Me.GetVisitsFromVisitorByDateOperationCompleted = AddressOf Me.OnGetVisitsFromVisitorByDateOperationCompleted
            End If
            ' The delegate stored just above is what the base class calls on completion, so the
            ' Completed event can only fire after this field has been set.
            Me.InvokeAsync("GetVisitsFromVisitorByDate", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials}, Me.GetVisitsFromVisitorByDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for GetVisitsFromVisitorByDateAsync; it runs on the context captured
        ''' when that call was made.
        ''' </summary>
        Private Sub OnGetVisitsFromVisitorByDateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetVisitsFromVisitorByDateCompleted, the reply is silently
            ' discarded.
            If (Not (Me.GetVisitsFromVisitorByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the four pieces of the base-class result, so handlers
                ' get the payload, error, cancel flag and caller state together.
                RaiseEvent GetVisitsFromVisitorByDateCompleted(Me, New GetVisitsFromVisitorByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsFromVisitID", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsFromVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents) As RemoteVisits
            ' Unlike the other lookups, this operation takes a single Integer VisitID, and its
            ' reply element is read as one RemoteVisits object rather than an array. VisitID is a
            ' value type, so it is always sent, as zero if the caller passes no meaningful number.
            Dim results() As Object = Me.Invoke("GetVisitsFromVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials})
            ' The cast is to RemoteVisits, not RemoteVisits(). Changing the return type in only
            ' one of this method and EndGetVisitsFromVisitID would cause an InvalidCastException
            ' on the other path, since both deserialize from this method's signature.
            Return CType(results(0),RemoteVisits)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsFromVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the single-visit lookup; the returned IAsyncResult is the only handle for
            ' collecting the reply through EndGetVisitsFromVisitID.
            Return Me.BeginInvoke("GetVisitsFromVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsFromVisitID(ByVal asyncResult As System.IAsyncResult) As RemoteVisits
            ' Blocks until the request finishes if it is still running, and rethrows any fault
            ' from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same single-object cast as the blocking version; the two must stay in step.
            Return CType(results(0),RemoteVisits)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents)
            ' Convenience overload with no caller state; concurrent requests started through it
            ' cannot be told apart in the Completed handler.
            Me.GetVisitsFromVisitIDAsync(SecurityToken, FacilityCardCode, VisitID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' First use creates the completion delegate for this operation, and later calls reuse
            ' it.
            If (Me.GetVisitsFromVisitIDOperationCompleted Is Nothing) Then
                Me.GetVisitsFromVisitIDOperationCompleted = AddressOf Me.OnGetVisitsFromVisitIDOperationCompleted
            End If
            ' The request travels with the same four-argument order as GetVisitsFromVisitID, and
            ' the reply is delivered through OnGetVisitsFromVisitIDOperationCompleted.
            Me.InvokeAsync("GetVisitsFromVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials}, Me.GetVisitsFromVisitIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the untyped completion for the single-visit lookup and forwards it as
        ''' GetVisitsFromVisitIDCompleted.
        ''' </summary>
        Private Sub OnGetVisitsFromVisitIDOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing listens to GetVisitsFromVisitIDCompleted.
            If (Not (Me.GetVisitsFromVisitIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array; any error stays inside the args
                ' rather than being thrown on the callback thread.
                RaiseEvent GetVisitsFromVisitIDCompleted(Me, New GetVisitsFromVisitIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsFromBadgeNumberAtF"& _ 
            "acility", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsFromBadgeNumberAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal BadgeNumber As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Here BadgeNumber comes before VisitorID, the reverse of
            ' GetVisitsVoidedByBadgeNumber. Each array must follow its own method's parameter
            ' order, not the order of the other method.
            Dim results() As Object = Me.Invoke("GetVisitsFromBadgeNumberAtFacility", New Object() {SecurityToken, FacilityCardCode, BadgeNumber, VisitorID, TokenCredentials})
            ' The payload at index zero is read as an array of RemoteVisits.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsFromBadgeNumberAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal BadgeNumber As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches GetVisitsFromBadgeNumberAtFacility exactly, with callback and
            ' asyncState kept out of the SOAP array because they belong to the asynchronous
            ' plumbing only.
            Return Me.BeginInvoke("GetVisitsFromBadgeNumberAtFacility", New Object() {SecurityToken, FacilityCardCode, BadgeNumber, VisitorID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsFromBadgeNumberAtFacility(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Collects the reply of the badge lookup and raises any fault from it here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromBadgeNumberAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal BadgeNumber As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as user state to the fuller overload below.
            Me.GetVisitsFromBadgeNumberAtFacilityAsync(SecurityToken, FacilityCardCode, BadgeNumber, VisitorID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsFromBadgeNumberAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal BadgeNumber As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Binds the completion delegate for the badge lookup once per instance.
            If (Me.GetVisitsFromBadgeNumberAtFacilityOperationCompleted Is Nothing) Then
                Me.GetVisitsFromBadgeNumberAtFacilityOperationCompleted = AddressOf Me.OnGetVisitsFromBadgeNumberAtFacilityOperationCompleted
            End If
            ' Returns at once; the reply reaches
            ' OnGetVisitsFromBadgeNumberAtFacilityOperationCompleted on the caller's
            ' synchronization context.
            Me.InvokeAsync("GetVisitsFromBadgeNumberAtFacility", New Object() {SecurityToken, FacilityCardCode, BadgeNumber, VisitorID, TokenCredentials}, Me.GetVisitsFromBadgeNumberAtFacilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridge from the base-class completion to the GetVisitsFromBadgeNumberAtFacilityCompleted
        ''' event.
        ''' </summary>
        Private Sub OnGetVisitsFromBadgeNumberAtFacilityOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply, and any error in it, goes unseen.
            If (Not (Me.GetVisitsFromBadgeNumberAtFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState in the operation-specific args
                ' type that handlers receive.
                RaiseEvent GetVisitsFromBadgeNumberAtFacilityCompleted(Me, New GetVisitsFromBadgeNumberAtFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsVoidedAtFacility", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsVoidedAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Voided-visit query for a whole facility: apart from the token and facility
            ' arguments, it takes only the date range.
            Dim results() As Object = Me.Invoke("GetVisitsVoidedAtFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials})
            ' The reply is read as an array of RemoteVisits, the same type used for the non-voided
            ' lookups.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsVoidedAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array keeps the five-element order of the blocking method; callback and
            ' asyncState stay outside it.
            Return Me.BeginInvoke("GetVisitsVoidedAtFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsVoidedAtFacility(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Rethrows any fault from the request started by BeginGetVisitsVoidedAtFacility.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Overload without caller state, forwarding to the one that accepts it.
            Me.GetVisitsVoidedAtFacilityAsync(SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily creates the completion delegate shared by all GetVisitsVoidedAtFacilityAsync
            ' calls on this instance.
            If (Me.GetVisitsVoidedAtFacilityOperationCompleted Is Nothing) Then
                Me.GetVisitsVoidedAtFacilityOperationCompleted = AddressOf Me.OnGetVisitsVoidedAtFacilityOperationCompleted
            End If
            ' Sends the facility voided-visit request without blocking; completion is routed
            ' through the stored delegate.
            Me.InvokeAsync("GetVisitsVoidedAtFacility", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, Me.GetVisitsVoidedAtFacilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that raises GetVisitsVoidedAtFacilityCompleted from the base-class
        ''' result.
        ''' </summary>
        Private Sub OnGetVisitsVoidedAtFacilityOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when no handler is attached.
            If (Not (Me.GetVisitsVoidedAtFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must look at the Error on these args, since failures are reported there
                ' rather than thrown.
                RaiseEvent GetVisitsVoidedAtFacilityCompleted(Me, New GetVisitsVoidedAtFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsVoidedByBadgeNumbe"& _ 
            "r", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsVoidedByBadgeNumber(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal BadgeNumber As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Seven arguments, with VisitorID before BadgeNumber and then the date range. A new
            ' parameter must be added to this signature and at the matching position in this
            ' array, and likewise in the Begin and Async versions.
            Dim results() As Object = Me.Invoke("GetVisitsVoidedByBadgeNumber", New Object() {SecurityToken, FacilityCardCode, VisitorID, BadgeNumber, StartDate, EndDate, TokenCredentials})
            ' Reads the voided visits for the badge from index zero of the reply.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsVoidedByBadgeNumber(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal BadgeNumber As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven-element order as GetVisitsVoidedByBadgeNumber; a mismatch would misplace
            ' values in the request.
            Return Me.BeginInvoke("GetVisitsVoidedByBadgeNumber", New Object() {SecurityToken, FacilityCardCode, VisitorID, BadgeNumber, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsVoidedByBadgeNumber(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Waits for and returns the reply of the voided-by-badge request, rethrowing any
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByBadgeNumberAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal BadgeNumber As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with a Nothing user state.
            Me.GetVisitsVoidedByBadgeNumberAsync(SecurityToken, FacilityCardCode, VisitorID, BadgeNumber, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByBadgeNumberAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal BadgeNumber As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The completion delegate is created once and reused for this operation.
            If (Me.GetVisitsVoidedByBadgeNumberOperationCompleted Is Nothing) Then
                Me.GetVisitsVoidedByBadgeNumberOperationCompleted = AddressOf Me.OnGetVisitsVoidedByBadgeNumberOperationCompleted
            End If
            ' Starts the voided-by-badge request; its reply arrives through
            ' OnGetVisitsVoidedByBadgeNumberOperationCompleted.
            Me.InvokeAsync("GetVisitsVoidedByBadgeNumber", New Object() {SecurityToken, FacilityCardCode, VisitorID, BadgeNumber, StartDate, EndDate, TokenCredentials}, Me.GetVisitsVoidedByBadgeNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion into GetVisitsVoidedByBadgeNumberCompleted.
        ''' </summary>
        Private Sub OnGetVisitsVoidedByBadgeNumberOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no subscribers.
            If (Not (Me.GetVisitsVoidedByBadgeNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards every part of the base-class result to the typed args without
                ' inspecting it.
                RaiseEvent GetVisitsVoidedByBadgeNumberCompleted(Me, New GetVisitsVoidedByBadgeNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsVoidedByVisitor", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsVoidedByVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Voided visits for one visitor object over a date range; the argument order is the
            ' same as in GetVisitsFromVisitorByDate.
            Dim results() As Object = Me.Invoke("GetVisitsVoidedByVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials})
            ' Index zero of the reply holds the voided visits as an array of RemoteVisits.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsVoidedByVisitor(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six SOAP arguments, in the same order as the blocking call, then the asynchronous
            ' callback and state.
            Return Me.BeginInvoke("GetVisitsVoidedByVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsVoidedByVisitor(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Rethrows a fault from the voided-by-visitor request, or returns its payload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Delegates to the overload that takes a user state, passing Nothing.
            Me.GetVisitsVoidedByVisitorAsync(SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByVisitorAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' One-time creation of the completion delegate for this operation.
            If (Me.GetVisitsVoidedByVisitorOperationCompleted Is Nothing) Then
                Me.GetVisitsVoidedByVisitorOperationCompleted = AddressOf Me.OnGetVisitsVoidedByVisitorOperationCompleted
            End If
            ' Returns at once; the Completed event fires later on the captured synchronization
            ' context.
            Me.InvokeAsync("GetVisitsVoidedByVisitor", New Object() {SecurityToken, FacilityCardCode, rVisitor, StartDate, EndDate, TokenCredentials}, Me.GetVisitsVoidedByVisitorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetVisitsVoidedByVisitorCompleted from the base-class completion data.
        ''' </summary>
        Private Sub OnGetVisitsVoidedByVisitorOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.GetVisitsVoidedByVisitorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation travel inside the typed args to the handler.
                RaiseEvent GetVisitsVoidedByVisitorCompleted(Me, New GetVisitsVoidedByVisitorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsVoidedByUserAtFaci"& _ 
            "lity", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsVoidedByUserAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Voided visits recorded against a user ID at the facility within the date range.
            ' UserID is an Integer, so it is always sent, as zero if unset.
            Dim results() As Object = Me.Invoke("GetVisitsVoidedByUserAtFacility", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            ' The reply payload is read from index zero as an array of RemoteVisits.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsVoidedByUserAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as GetVisitsVoidedByUserAtFacility; the IAsyncResult it returns
            ' is needed by the End method.
            Return Me.BeginInvoke("GetVisitsVoidedByUserAtFacility", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsVoidedByUserAtFacility(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Blocks until done if needed and rethrows any fault from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByUserAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Convenience overload that supplies Nothing as the user state.
            Me.GetVisitsVoidedByUserAtFacilityAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByUserAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Creates the completion delegate for this operation on first use only.
            If (Me.GetVisitsVoidedByUserAtFacilityOperationCompleted Is Nothing) Then
                Me.GetVisitsVoidedByUserAtFacilityOperationCompleted = AddressOf Me.OnGetVisitsVoidedByUserAtFacilityOperationCompleted
            End If
            ' Starts the voided-by-user request; completion goes to
            ' OnGetVisitsVoidedByUserAtFacilityOperationCompleted.
            Me.InvokeAsync("GetVisitsVoidedByUserAtFacility", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsVoidedByUserAtFacilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the base-class completion onto GetVisitsVoidedByUserAtFacilityCompleted.
        ''' </summary>
        Private Sub OnGetVisitsVoidedByUserAtFacilityOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is discarded.
            If (Not (Me.GetVisitsVoidedByUserAtFacilityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw Results, so handlers read the payload from them.
                RaiseEvent GetVisitsVoidedByUserAtFacilityCompleted(Me, New GetVisitsVoidedByUserAtFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsVoidedByVisitorAnd"& _ 
            "UserAtFacility", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsVoidedByVisitorAndUserAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Combines the visitor and user filters with a date range: the visitor object comes
            ' before the Integer user ID, and the dates come last.
            Dim results() As Object = Me.Invoke("GetVisitsVoidedByVisitorAndUserAtFacility", New Object() {SecurityToken, FacilityCardCode, rVisitor, UserID, StartDate, EndDate, TokenCredentials})
            ' Returns the voided visits found for both filters as an array of RemoteVisits.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsVoidedByVisitorAndUserAtFacility(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the seven-element order of GetVisitsVoidedByVisitorAndUserAtFacility, then the
            ' callback and state.
            Return Me.BeginInvoke("GetVisitsVoidedByVisitorAndUserAtFacility", New Object() {SecurityToken, FacilityCardCode, rVisitor, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsVoidedByVisitorAndUserAtFacility(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Rethrows any fault from the combined voided-visit request, or returns its payload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsVoidedByVisitorAndUserAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as the user state to the fuller overload, which performs the actual
            ' InvokeAsync call.
            Me.GetVisitsVoidedByVisitorAndUserAtFacilityAsync(SecurityToken, FacilityCardCode, rVisitor, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
    End Class
    
End Namespace
