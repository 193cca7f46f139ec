' Calls a remote SOAP visitation-log service to sign visits out, override sign-ins and query visit
' records. Every operation goes through the inherited SoapHttpClientProtocol. The synchronous form
' packs its arguments into an object array, blocks in Invoke and casts the first result element to
' the declared type. Begin/End split that same exchange around an IAsyncResult. The Async
' overloads go through InvokeAsync and come back through a private On...OperationCompleted handler
' that raises the matching Completed event, using a completion delegate that is created on first
' use and then kept in a class field. All entry points of one operation send the same operation
' name and the same argument order, because the base class looks up the attributed method by that
' name and maps the array onto its parameters by position.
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
        Public Overloads Sub GetVisitsVoidedByVisitorAndUserAtFacilityAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call and stored in
            ' the field, so later calls hand InvokeAsync the same cached delegate instead of
            ' building a new one each time.
            If (Me.GetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted Is Nothing) Then
                Me.GetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted = AddressOf Me.OnGetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted
            End If
            ' InvokeAsync returns at once. When the SOAP exchange ends, the cached delegate is
            ' posted through the SynchronizationContext captured here, so a UI caller receives the
            ' completion on its own thread. userState is handed back in the event args and is the
            ' key CancelAsync uses to stop this call.
            Me.InvokeAsync("GetVisitsVoidedByVisitorAndUserAtFacility", New Object() {SecurityToken, FacilityCardCode, rVisitor, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context after the exchange ends. arg is the
        ''' InvokeCompletedEventArgs the base class built, holding the result array, any exception,
        ''' the cancel flag and the caller's userState.
        ''' </summary>
        Private Sub OnGetVisitsVoidedByVisitorAndUserAtFacilityOperationCompleted(ByVal arg As Object)
            ' The ...CompletedEvent field is the backing delegate Visual Basic creates for the
            ' event. With no subscriber it is Nothing, and the result, including any error, is
            ' dropped without notice.
            If (Not (Me.GetVisitsVoidedByVisitorAndUserAtFacilityCompletedEvent) Is Nothing) Then
                ' The cast is needed because a SendOrPostCallback receives only Object, while
                ' InvokeAsync always completes with InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied beside the results so a subscriber can check them
                ' before it touches the returned data.
                RaiseEvent GetVisitsVoidedByVisitorAndUserAtFacilityCompleted(Me, New GetVisitsVoidedByVisitorAndUserAtFacilityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsByVisitorDataSet"& _ 
            "", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsByVisitorDataSet(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As dsVisits
            ' Blocks until the response arrives. A SOAP fault from the server is thrown here as a
            ' SoapException, and a transport failure as a WebException. With the wrapped literal
            ' style and no ByRef parameters, the returned array holds only the return value, at
            ' index 0.
            Dim results() As Object = Me.Invoke("GetVisitsByVisitorDataSet", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials})
            ' CType narrows the deserialized Object to the typed DataSet. A response whose result
            ' element is missing or nil gives Nothing here, not an empty DataSet.
            Return CType(results(0),dsVisits)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsByVisitorDataSet(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as GetVisitsByVisitorDataSet without blocking. The callback
            ' runs on a pool thread rather than the caller's context, and asyncState comes back as
            ' IAsyncResult.AsyncState. The returned IAsyncResult must later go to
            ' EndGetVisitsByVisitorDataSet to collect the DataSet.
            Return Me.BeginInvoke("GetVisitsByVisitorDataSet", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsByVisitorDataSet(ByVal asyncResult As System.IAsyncResult) As dsVisits
            ' EndInvoke waits if the request is still running and rethrows any error it hit. A
            ' failed Begin call therefore surfaces here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the return value, as in the synchronous form.
            Return CType(results(0),dsVisits)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsByVisitorDataSetAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Passes Nothing as userState, so the Completed handler has no token to tell
            ' concurrent calls apart, and CancelAsync has no key for this call.
            Me.GetVisitsByVisitorDataSetAsync(SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsByVisitorDataSetAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Uses the same lazy setup as the other operations, with a separate field, so a
            ' handler wired for one operation is never fired for another.
            If (Me.GetVisitsByVisitorDataSetOperationCompleted Is Nothing) Then
                Me.GetVisitsByVisitorDataSetOperationCompleted = AddressOf Me.OnGetVisitsByVisitorDataSetOperationCompleted
            End If
            ' VisitorID sits at index 2, matching the third parameter of
            ' GetVisitsByVisitorDataSet. Reordering this array without reordering that method's
            ' parameters would send values under the wrong element names.
            Me.InvokeAsync("GetVisitsByVisitorDataSet", New Object() {SecurityToken, FacilityCardCode, VisitorID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsByVisitorDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised only for GetVisitsByVisitorDataSet calls started through InvokeAsync. Begin/End
        ''' calls never reach this handler.
        ''' </summary>
        Private Sub OnGetVisitsByVisitorDataSetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber nothing happens, so fire-and-forget callers never learn of
            ' failures.
            If (Not (Me.GetVisitsByVisitorDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is still the untyped array here. The typed event args are what give
                ' subscribers the dsVisits value.
                RaiseEvent GetVisitsByVisitorDataSetCompleted(Me, New GetVisitsByVisitorDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/VisitSignOut", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VisitSignOut(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignOutTime As Date, ByVal SignOutUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Sends the sign-out for one visit. SignOutTime and UpdateTime are serialized as
            ' xsd:dateTime, so a Utc value is written with a Z suffix, a Local value with its
            ' offset, and an Unspecified value with no zone.
            Dim results() As Object = Me.Invoke("VisitSignOut", New Object() {SecurityToken, FacilityCardCode, VisitID, SignOutTime, SignOutUserID, UpdateTime, TokenCredentials})
            ' A failed exchange throws instead of returning. Reaching this cast means the server
            ' sent a normal response body.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginVisitSignOut(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignOutTime As Date, ByVal SignOutUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order must match VisitSignOut exactly. For example, swapping SignOutUserID
            ' (index 4) and VisitID (index 2) would still compile, since both are Integer, but
            ' would sign out the wrong visit.
            Return Me.BeginInvoke("VisitSignOut", New Object() {SecurityToken, FacilityCardCode, VisitID, SignOutTime, SignOutUserID, UpdateTime, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVisitSignOut(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            ' Must receive the IAsyncResult from BeginVisitSignOut. Errors from that request are
            ' rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The response object is the only element of the result array.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VisitSignOutAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignOutTime As Date, ByVal SignOutUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents)
            ' A convenience overload that forwards with Nothing as userState.
            Me.VisitSignOutAsync(SecurityToken, FacilityCardCode, VisitID, SignOutTime, SignOutUserID, UpdateTime, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VisitSignOutAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignOutTime As Date, ByVal SignOutUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is cached so repeated asynchronous sign-outs reuse one callback
            ' instance.
            If (Me.VisitSignOutOperationCompleted Is Nothing) Then
                Me.VisitSignOutOperationCompleted = AddressOf Me.OnVisitSignOutOperationCompleted
            End If
            ' Each pending call started here carries its own userState, and that value is what
            ' tells the VisitSignOutCompleted handler which visit a completion belongs to.
            Me.InvokeAsync("VisitSignOut", New Object() {SecurityToken, FacilityCardCode, VisitID, SignOutTime, SignOutUserID, UpdateTime, TokenCredentials}, Me.VisitSignOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class callback to the public VisitSignOutCompleted event on the
        ''' caller's captured context.
        ''' </summary>
        Private Sub OnVisitSignOutOperationCompleted(ByVal arg As Object)
            ' A check for subscribers. The sign-out may still have succeeded on the server even
            ' though no one is told.
            If (Not (Me.VisitSignOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new event args object is built for each completion, so subscribers can hold on
                ' to it without it being overwritten by later calls.
                RaiseEvent VisitSignOutCompleted(Me, New VisitSignOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/OverrideVisitSignIn", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OverrideVisitSignIn(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignInTime As Date, ByVal OverrideUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Same shape as VisitSignOut. SignInTime takes the place of the sign-out time and
            ' OverrideUserID takes the place of the sign-out user, at indexes 3 and 4.
            Dim results() As Object = Me.Invoke("OverrideVisitSignIn", New Object() {SecurityToken, FacilityCardCode, VisitID, SignInTime, OverrideUserID, UpdateTime, TokenCredentials})
            ' Uses the same response type as VisitSignOut, so callers can read both results in the
            ' same way.
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginOverrideVisitSignIn(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignInTime As Date, ByVal OverrideUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of OverrideVisitSignIn. Pair each call with exactly one
            ' EndOverrideVisitSignIn.
            Return Me.BeginInvoke("OverrideVisitSignIn", New Object() {SecurityToken, FacilityCardCode, VisitID, SignInTime, OverrideUserID, UpdateTime, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOverrideVisitSignIn(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            ' Blocks until the override request completes if it has not yet finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OverrideVisitSignInAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignInTime As Date, ByVal OverrideUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards to the full overload with no userState.
            Me.OverrideVisitSignInAsync(SecurityToken, FacilityCardCode, VisitID, SignInTime, OverrideUserID, UpdateTime, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OverrideVisitSignInAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal SignInTime As Date, ByVal OverrideUserID As Integer, ByVal UpdateTime As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The field is set once here and reused by every later asynchronous override call.
            If (Me.OverrideVisitSignInOperationCompleted Is Nothing) Then
                Me.OverrideVisitSignInOperationCompleted = AddressOf Me.OnOverrideVisitSignInOperationCompleted
            End If
            ' The operation name string must equal the attributed method's name. The base class
            ' finds the SOAP action and element names through it, so a typo fails at run time, not
            ' at compile time.
            Me.InvokeAsync("OverrideVisitSignIn", New Object() {SecurityToken, FacilityCardCode, VisitID, SignInTime, OverrideUserID, UpdateTime, TokenCredentials}, Me.OverrideVisitSignInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires OverrideVisitSignInCompleted on the captured context once the request ends, fails
        ''' or is cancelled.
        ''' </summary>
        Private Sub OnOverrideVisitSignInOperationCompleted(ByVal arg As Object)
            If (Not (Me.OverrideVisitSignInCompletedEvent) Is Nothing) Then
                ' A direct cast, because InvokeAsync always supplies this args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OverrideVisitSignInCompleted(Me, New OverrideVisitSignInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsSignedOutByUser",  _
            RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsSignedOutByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Queries the visits signed out by one user between StartDate and EndDate. Both dates
            ' are sent as xsd:dateTime, and the server decides how the range bounds are applied.
            Dim results() As Object = Me.Invoke("GetVisitsSignedOutByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            ' An array result is read from a wrapper element. An empty element gives a zero-length
            ' array, while a missing or nil element gives Nothing, so callers must handle both.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsSignedOutByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the query without blocking. asyncState is returned unchanged through the
            ' IAsyncResult.
            Return Me.BeginInvoke("GetVisitsSignedOutByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsSignedOutByUser(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Rethrows any SOAP or transport error from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same array handling as the synchronous form, including the possible Nothing.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsSignedOutByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.GetVisitsSignedOutByUserAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsSignedOutByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazily creates the completion callback for this operation only.
            If (Me.GetVisitsSignedOutByUserOperationCompleted Is Nothing) Then
                Me.GetVisitsSignedOutByUserOperationCompleted = AddressOf Me.OnGetVisitsSignedOutByUserOperationCompleted
            End If
            ' UserID is at index 2 and the dates are at indexes 3 and 4, matching
            ' GetVisitsSignedOutByUser.
            Me.InvokeAsync("GetVisitsSignedOutByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsSignedOutByUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion into GetVisitsSignedOutByUserCompleted.
        ''' </summary>
        Private Sub OnGetVisitsSignedOutByUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitsSignedOutByUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result array, error, cancel flag and userState are passed on unchanged.
                RaiseEvent GetVisitsSignedOutByUserCompleted(Me, New GetVisitsSignedOutByUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsOverriddenByUse"& _ 
            "r", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsOverriddenByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Same arguments as GetVisitsSignedOutByUser, but sent under a different operation
            ' name, so only the string and the SOAP action tell the two requests apart.
            Dim results() As Object = Me.Invoke("GetVisitsOverriddenByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            ' The result may be Nothing or an empty array, as in the other array queries.
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Function BeginGetVisitsOverriddenByUser(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The matching EndGetVisitsOverriddenByUser returns the array.
            Return Me.BeginInvoke("GetVisitsOverriddenByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVisitsOverriddenByUser(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Waits for completion and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVisitsOverriddenByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.GetVisitsOverriddenByUserAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVisitsOverriddenByUserAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Cached so that every asynchronous call of this operation shares one delegate.
            If (Me.GetVisitsOverriddenByUserOperationCompleted Is Nothing) Then
                Me.GetVisitsOverriddenByUserOperationCompleted = AddressOf Me.OnGetVisitsOverriddenByUserOperationCompleted
            End If
            ' The array order must stay in step with GetVisitsOverriddenByUser's parameter list.
            Me.InvokeAsync("GetVisitsOverriddenByUser", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsOverriddenByUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context and raises GetVisitsOverriddenByUserCompleted if anyone is
        ''' listening.
        ''' </summary>
        Private Sub OnGetVisitsOverriddenByUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitsOverriddenByUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitsOverriddenByUserCompleted(Me, New GetVisitsOverriddenByUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetInmateVisitsByVisitI"& _ 
            "D", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' The Boolean OnlyActive is sent as xsd:boolean, written as true or false. Because it
            ' sits at index 3, it must stay between VisitID and TokenCredentials.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, OnlyActive, TokenCredentials})
            ' Returns the per-inmate visit entries for one visit. The result can be Nothing when
            ' the element is absent.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetInmateVisitsByVisitID in the background. The callback runs on a pool
            ' thread.
            Return Me.BeginInvoke("GetInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByVisitID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Rethrows any error from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState, so concurrent calls cannot be told apart in the
            ' handler.
            Me.GetInmateVisitsByVisitIDAsync(SecurityToken, FacilityCardCode, VisitID, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Sets the callback field on first use only.
            If (Me.GetInmateVisitsByVisitIDOperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByVisitIDOperationCompleted = AddressOf Me.OnGetInmateVisitsByVisitIDOperationCompleted
            End If
            ' Five arguments, with OnlyActive at index 3, mirroring the synchronous method.
            Me.InvokeAsync("GetInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByVisitIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInmateVisitsByVisitIDCompleted once the background request ends.
        ''' </summary>
        Private Sub OnGetInmateVisitsByVisitIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateVisitsByVisitIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the untyped Results wrapped in the operation's own args
                ' type.
                RaiseEvent GetInmateVisitsByVisitIDCompleted(Me, New GetInmateVisitsByVisitIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetRemovedInmateVisitsByV"& _ 
            "isitID", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemovedInmateVisitsByVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' Takes no OnlyActive flag, unlike GetInmateVisitsByVisitID, so its array has four
            ' elements, with TokenCredentials at index 3.
            Dim results() As Object = Me.Invoke("GetRemovedInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials})
            ' The same element type as the active query, so callers can handle both results alike.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetRemovedInmateVisitsByVisitID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The non-blocking form. Its four-element array must match the synchronous call.
            Return Me.BeginInvoke("GetRemovedInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRemovedInmateVisitsByVisitID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Collects the result of BeginGetRemovedInmateVisitsByVisitID and rethrows any
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.GetRemovedInmateVisitsByVisitIDAsync(SecurityToken, FacilityCardCode, VisitID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRemovedInmateVisitsByVisitIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Created once per instance and then reused.
            If (Me.GetRemovedInmateVisitsByVisitIDOperationCompleted Is Nothing) Then
                Me.GetRemovedInmateVisitsByVisitIDOperationCompleted = AddressOf Me.OnGetRemovedInmateVisitsByVisitIDOperationCompleted
            End If
            ' The operation name and argument order are the same as in the synchronous form.
            Me.InvokeAsync("GetRemovedInmateVisitsByVisitID", New Object() {SecurityToken, FacilityCardCode, VisitID, TokenCredentials}, Me.GetRemovedInmateVisitsByVisitIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRemovedInmateVisitsByVisitIDCompleted on the captured context.
        ''' </summary>
        Private Sub OnGetRemovedInmateVisitsByVisitIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRemovedInmateVisitsByVisitIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancel state are passed on so subscribers can tell a failed lookup
                ' from an empty one.
                RaiseEvent GetRemovedInmateVisitsByVisitIDCompleted(Me, New GetRemovedInmateVisitsByVisitIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetInmateVisitsByInmateG"& _ 
            "UID", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByInmateGUID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' InmateGUID is a System.Guid, which the SOAP serializer writes as its string form.
            ' Guid.Empty is still sent as a value, because a Guid cannot be Nothing.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials})
            ' Returns the inmate's visit entries within the date range, filtered by OnlyActive on
            ' the server.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateVisitsByInmateGUID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The seven arguments follow the order InmateGUID, StartDate, EndDate, OnlyActive,
            ' after the token and card code.
            Return Me.BeginInvoke("GetInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateVisitsByInmateGUID(ByVal asyncResult As System.IAsyncResult) As RemoteEntityVisit()
            ' Waits for completion and rethrows any error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByInmateGUIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            ' Forwards with Nothing as userState.
            Me.GetInmateVisitsByInmateGUIDAsync(SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateVisitsByInmateGUIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' A lazy, per-operation callback cache, like the other operations.
            If (Me.GetInmateVisitsByInmateGUIDOperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByInmateGUIDOperationCompleted = AddressOf Me.OnGetInmateVisitsByInmateGUIDOperationCompleted
            End If
            ' Keeps the same seven-element order as GetInmateVisitsByInmateGUID.
            Me.InvokeAsync("GetInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByInmateGUIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers completion of the GUID-based query through
        ''' GetInmateVisitsByInmateGUIDCompleted.
        ''' </summary>
        Private Sub OnGetInmateVisitsByInmateGUIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateVisitsByInmateGUIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from the base class
                ' args.
                RaiseEvent GetInmateVisitsByInmateGUIDCompleted(Me, New GetInmateVisitsByInmateGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetRemovedInmateVisitsByI"& _ 
            "nmateGUID", RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRemovedInmateVisitsByInmateGUID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteEntityVisit()
            ' Like GetInmateVisitsByInmateGUID but without OnlyActive, so TokenCredentials moves
            ' to index 5.
            Dim results() As Object = Me.Invoke("GetRemovedInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, TokenCredentials})
            ' As with the other array queries, the result can be empty or Nothing.
            Return CType(results(0),RemoteEntityVisit())
        End Function
        
        '''<remarks/>
        Public Function BeginGetRemovedInmateVisitsByInmateGUID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal InmateGUID As System.Guid, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetRemovedInmateVisitsByInmateGUID without blocking. The six-element argument
            ' array must keep the synchronous method's order, and callback and asyncState are
            ' handled by the base class.
            Return Me.BeginInvoke("GetRemovedInmateVisitsByInmateGUID", New Object() {SecurityToken, FacilityCardCode, InmateGUID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
