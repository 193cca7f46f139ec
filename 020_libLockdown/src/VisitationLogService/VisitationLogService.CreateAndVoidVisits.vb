' Client-side access to a visitation-log SOAP service over HTTP: look up a visitor, create and
' void visits, add or remove inmates on a visit, and list visits for a facility over a date range,
' optionally narrowed by user and by visitor. Each operation offers three calling styles, all
' routed through the SoapHttpClientProtocol base class: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based form through InvokeAsync.
' Every style packs the arguments into an object array in signature order. The base class uses the
' operation name string to find the method and its SOAP attribute, then serializes that array into
' a wrapped literal request. The event-based form creates one completion delegate per operation on
' first use and caches it in an instance field. When the reply arrives, that delegate turns the
' base class's InvokeCompletedEventArgs into the operation's own typed completed event.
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
        ''' Tells the base class how to shape this call on the wire. The first argument becomes the
        ''' SOAPAction header, and the two namespaces qualify the request and response wrapper
        ''' elements. Literal sends plain schema-shaped XML with no SOAP encoding, and Wrapped
        ''' places every parameter inside one element named after the operation. Because parameter
        ''' names become element names, renaming a parameter here changes the XML the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitorsFromVisitorID",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitorsFromVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents) As RemoteVisitor
            ' Invoke finds this method by the name string, reads the attribute above and
            ' serializes the four values. It then blocks the calling thread until the reply
            ' arrives or the Timeout property runs out. A SOAP fault surfaces as a SoapException
            ' and a transport failure as a WebException. The string and the method name must stay
            ' identical, or the lookup fails at run time rather than at compile time.
            Dim results() As Object = Me.Invoke("GetVisitorsFromVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, TokenCredentials})
            ' The reply comes back as an object array whose first slot holds the deserialized
            ' return value; a nil or absent return element leaves Nothing there, and the cast
            ' passes Nothing through, so callers must allow for it.
            Return CType(results(0),RemoteVisitor)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns the IAsyncResult at once. The
        ''' callback fires when the reply is in, on a thread that is not necessarily the caller's,
        ''' and asyncState comes back to it as IAsyncResult.AsyncState. The caller finishes with
        ''' EndGetVisitorsFromVisitorID.
        ''' </summary>
        Public Function BeginGetVisitorsFromVisitorID(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitorsFromVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetVisitorsFromVisitorID(ByVal asyncResult As System.IAsyncResult) As RemoteVisitor
            ' EndInvoke waits if the call is still running and rethrows here any fault or
            ' transport error from the request, so error handling for the Begin/End style belongs
            ' around this call, not around the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisitor)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means this call cannot later be singled out by CancelAsync,
        ''' but it is also exempt from the rule that outstanding user states must be unique.
        ''' </summary>
        Public Overloads Sub GetVisitorsFromVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitorsFromVisitorIDAsync(SecurityToken, FacilityCardCode, VisitorID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetVisitorsFromVisitorIDAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The SendOrPostCallback is built on the first event-based call and kept in this
            ' field, so later calls reuse one delegate; the field is shared by every call of this
            ' operation on the same instance.
            If (Me.GetVisitorsFromVisitorIDOperationCompleted Is Nothing) Then
                Me.GetVisitorsFromVisitorIDOperationCompleted = AddressOf Me.OnGetVisitorsFromVisitorIDOperationCompleted
            End If
            ' InvokeAsync returns straight away and captures the calling thread's synchronization
            ' context. The completion delegate, and so the event, is posted back to that context,
            ' such as a Windows Forms UI thread. A non-Nothing userState must differ from that of
            ' every call still outstanding on this proxy, or InvokeAsync throws.
            Me.InvokeAsync("GetVisitorsFromVisitorID", New Object() {SecurityToken, FacilityCardCode, VisitorID, TokenCredentials}, Me.GetVisitorsFromVisitorIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished event-based call, receiving the object InvokeAsync built,
        ''' and bridges it to the typed event.
        ''' </summary>
        Private Sub OnGetVisitorsFromVisitorIDOperationCompleted(ByVal arg As Object)
            ' VB keeps an event's handlers in a hidden field named after the event with Event
            ' appended; it is Nothing when nobody has subscribed, and then the reply, including
            ' any Error, is dropped without notice.
            If (Not (Me.GetVisitorsFromVisitorIDCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started above, because InvokeAsync hands its callback
                ' an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the raw reply array, Error any exception, Cancelled whether
                ' CancelAsync stopped the call, and UserState the caller's token; handlers should
                ' check Error and Cancelled before using a result.
                RaiseEvent GetVisitorsFromVisitorIDCompleted(Me, New GetVisitorsFromVisitorIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal shape as the lookup above, with its own action; the whole
        ''' RemoteVisits object in rVisit is serialized by XmlSerializer as one child element, and
        ''' the reply type is the one shared by all the write operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/CreateVisit",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' The array order must match the parameter order, because the base class pairs values
            ' with element names by position. For example, swapping SecurityToken and
            ' FacilityCardCode here would still compile, as both are strings, but each value would
            ' travel under the other's element name.
            Dim results() As Object = Me.Invoke("CreateVisit", New Object() {SecurityToken, FacilityCardCode, rVisit, TokenCredentials})
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Begin form of CreateVisit; the save outcome is known to the caller only once
        ''' EndCreateVisit returns.
        ''' </summary>
        Public Function BeginCreateVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateVisit", New Object() {SecurityToken, FacilityCardCode, rVisit, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginCreateVisit, and like the lookup's End
        ''' method it rethrows any failure of the request.
        ''' </summary>
        Public Function EndCreateVisit(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with no user state; the outcome arrives only through
        ''' CreateVisitCompleted.
        ''' </summary>
        Public Overloads Sub CreateVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal TokenCredentials As AnswerComponents)
            Me.CreateVisitAsync(SecurityToken, FacilityCardCode, rVisit, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub CreateVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Same lazy, per-instance delegate caching as for the visitor lookup, kept in this
            ' operation's own field so completions of different operations never share a callback.
            If (Me.CreateVisitOperationCompleted Is Nothing) Then
                Me.CreateVisitOperationCompleted = AddressOf Me.OnCreateVisitOperationCompleted
            End If
            ' The request goes out in the background and this Sub returns without waiting for the
            ' reply; success or failure is reported only through CreateVisitCompleted.
            Me.InvokeAsync("CreateVisit", New Object() {SecurityToken, FacilityCardCode, rVisit, TokenCredentials}, Me.CreateVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateVisitOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to CreateVisitCompleted the save outcome is discarded, so code
            ' that must know whether the save worked needs to attach a handler before calling
            ' CreateVisitAsync.
            If (Not (Me.CreateVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The UserState inside the typed args lets one handler match replies when several
                ' visits are saved at once.
                RaiseEvent CreateVisitCompleted(Me, New CreateVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends CreateVisit with a Boolean flag and an array of inmate GUID objects;
        ''' XmlSerializer writes the array as an InmateGUIDs element with one child per entry, so an
        ''' array of three entries becomes three child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/CreateVisitWithInmates",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateVisitWithInmates(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal IsInmateVisit As Boolean, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Six values in signature order: the flag and the GUID array sit between rVisit and
            ' TokenCredentials, and moving either breaks the positional pairing with element
            ' names.
            Dim results() As Object = Me.Invoke("CreateVisitWithInmates", New Object() {SecurityToken, FacilityCardCode, rVisit, IsInmateVisit, InmateGUIDs, TokenCredentials})
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Takes the same six operation values followed by callback and asyncState; those last two
        ''' stay on the client and are never sent to the server.
        ''' </summary>
        Public Function BeginCreateVisitWithInmates(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal IsInmateVisit As Boolean, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateVisitWithInmates", New Object() {SecurityToken, FacilityCardCode, rVisit, IsInmateVisit, InmateGUIDs, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndCreateVisitWithInmates(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' No-state overload; two calls made this way may be outstanding together, but a handler
        ''' cannot tell their replies apart by UserState.
        ''' </summary>
        Public Overloads Sub CreateVisitWithInmatesAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal IsInmateVisit As Boolean, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal TokenCredentials As AnswerComponents)
            Me.CreateVisitWithInmatesAsync(SecurityToken, FacilityCardCode, rVisit, IsInmateVisit, InmateGUIDs, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub CreateVisitWithInmatesAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal rVisit As RemoteVisits, ByVal IsInmateVisit As Boolean, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.CreateVisitWithInmatesOperationCompleted Is Nothing) Then
                Me.CreateVisitWithInmatesOperationCompleted = AddressOf Me.OnCreateVisitWithInmatesOperationCompleted
            End If
            ' This array mirrors the ones in CreateVisitWithInmates and
            ' BeginCreateVisitWithInmates exactly, so a change to the argument list has to be made
            ' at all three packing sites.
            Me.InvokeAsync("CreateVisitWithInmates", New Object() {SecurityToken, FacilityCardCode, rVisit, IsInmateVisit, InmateGUIDs, TokenCredentials}, Me.CreateVisitWithInmatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateVisitWithInmatesOperationCompleted(ByVal arg As Object)
            ' A raised event reaches subscribers on the context captured when
            ' CreateVisitWithInmatesAsync was called, not on the thread that received the reply.
            If (Not (Me.CreateVisitWithInmatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateVisitWithInmatesCompleted(Me, New CreateVisitWithInmatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DateDeleted is a Date, which XmlSerializer writes as an xs:dateTime whose time-zone part
        ''' depends on the value's Kind, so Local, Utc and Unspecified values with the same clock
        ''' time can reach the server differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/VoidVisit",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoidVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal VisitID As String, ByVal UserID As Integer, ByVal Reason As String, ByVal DateDeleted As Date, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Eight values in signature order; VisitorID and UserID are both Integer, and VisitID
            ' and Reason are both String, so a swap within either pair compiles and sends wrong
            ' data silently.
            Dim results() As Object = Me.Invoke("VoidVisit", New Object() {SecurityToken, FacilityCardCode, VisitorID, VisitID, UserID, Reason, DateDeleted, TokenCredentials})
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' The Begin form packs the same eight values; callback and asyncState are appended only to
        ''' the BeginInvoke call.
        ''' </summary>
        Public Function BeginVoidVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal VisitID As String, ByVal UserID As Integer, ByVal Reason As String, ByVal DateDeleted As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VoidVisit", New Object() {SecurityToken, FacilityCardCode, VisitorID, VisitID, UserID, Reason, DateDeleted, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same reply type as the save operations, so shared code can inspect a void
        ''' result the same way as a create result.
        ''' </summary>
        Public Function EndVoidVisit(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' No user state is passed, so replies to several voids started this way look alike in the
        ''' completed handler.
        ''' </summary>
        Public Overloads Sub VoidVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal VisitID As String, ByVal UserID As Integer, ByVal Reason As String, ByVal DateDeleted As Date, ByVal TokenCredentials As AnswerComponents)
            Me.VoidVisitAsync(SecurityToken, FacilityCardCode, VisitorID, VisitID, UserID, Reason, DateDeleted, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub VoidVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitorID As Integer, ByVal VisitID As String, ByVal UserID As Integer, ByVal Reason As String, ByVal DateDeleted As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The first VoidVisitAsync call on an instance creates and stores the delegate; later
            ' ones find it already set.
            If (Me.VoidVisitOperationCompleted Is Nothing) Then
                Me.VoidVisitOperationCompleted = AddressOf Me.OnVoidVisitOperationCompleted
            End If
            ' Until VoidVisitCompleted fires, the proxy counts this call as outstanding, so
            ' reusing the same non-Nothing userState for a second void in the meantime makes
            ' InvokeAsync throw.
            Me.InvokeAsync("VoidVisit", New Object() {SecurityToken, FacilityCardCode, VisitorID, VisitID, UserID, Reason, DateDeleted, TokenCredentials}, Me.VoidVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidVisitOperationCompleted(ByVal arg As Object)
            ' Nothing subscribed means a failed void goes unreported in the event-based style.
            If (Not (Me.VoidVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidVisitCompleted(Me, New VoidVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddInmateToVisit identifies the visit by an Integer VisitID and sends both the GUID
        ''' array and a single InmateNames string; the proxy does not check that the two describe
        ''' the same inmates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/AddInmateToVisit",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddInmateToVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Eight values, with UpdateDate after VisitID and InmateGUIDs before InmateNames; the
            ' Date goes out as xs:dateTime in the same Kind-dependent way as DateDeleted.
            Dim results() As Object = Me.Invoke("AddInmateToVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, InmateNames, UserID, TokenCredentials})
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        Public Function BeginAddInmateToVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddInmateToVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, InmateNames, UserID, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is the shared save type, cast from the first slot of the reply array once
        ''' EndInvoke has returned.
        ''' </summary>
        Public Function EndAddInmateToVisit(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub AddInmateToVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.AddInmateToVisitAsync(SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, InmateNames, UserID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub AddInmateToVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.AddInmateToVisitOperationCompleted Is Nothing) Then
                Me.AddInmateToVisitOperationCompleted = AddressOf Me.OnAddInmateToVisitOperationCompleted
            End If
            ' The result comes back through AddInmateToVisitCompleted, carrying the shared save
            ' reply type.
            Me.InvokeAsync("AddInmateToVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, InmateNames, UserID, TokenCredentials}, Me.AddInmateToVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddInmateToVisitOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddInmateToVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddInmateToVisitCompleted(Me, New AddInmateToVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same values as AddInmateToVisit plus a Reason string placed between the GUID
        ''' array and InmateNames.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/RemoveInmateFromVisit",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveInmateFromVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal Reason As String, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents) As wsSaveRemoteTransactionResponse
            ' Nine values; Reason and InmateNames are adjacent Strings, so exchanging them at any
            ' of the three packing sites still compiles but sends the reason as the names and the
            ' names as the reason.
            Dim results() As Object = Me.Invoke("RemoveInmateFromVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, Reason, InmateNames, UserID, TokenCredentials})
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        Public Function BeginRemoveInmateFromVisit(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal Reason As String, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RemoveInmateFromVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, Reason, InmateNames, UserID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndRemoveInmateFromVisit(ByVal asyncResult As System.IAsyncResult) As wsSaveRemoteTransactionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsSaveRemoteTransactionResponse)
        End Function
        
        ''' <summary>
        ''' No-state overload of the removal call.
        ''' </summary>
        Public Overloads Sub RemoveInmateFromVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal Reason As String, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.RemoveInmateFromVisitAsync(SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, Reason, InmateNames, UserID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub RemoveInmateFromVisitAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal VisitID As Integer, ByVal UpdateDate As Date, ByVal InmateGUIDs() As RemoteInmateGUID, ByVal Reason As String, ByVal InmateNames As String, ByVal UserID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RemoveInmateFromVisitOperationCompleted Is Nothing) Then
                Me.RemoveInmateFromVisitOperationCompleted = AddressOf Me.OnRemoveInmateFromVisitOperationCompleted
            End If
            ' Same positional packing as the synchronous removal, handed to InvokeAsync with the
            ' cached delegate.
            Me.InvokeAsync("RemoveInmateFromVisit", New Object() {SecurityToken, FacilityCardCode, VisitID, UpdateDate, InmateGUIDs, Reason, InmateNames, UserID, TokenCredentials}, Me.RemoveInmateFromVisitOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveInmateFromVisitOperationCompleted(ByVal arg As Object)
            ' With no subscriber to RemoveInmateFromVisitCompleted, the removal outcome is
            ' discarded.
            If (Not (Me.RemoveInmateFromVisitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveInmateFromVisitCompleted(Me, New RemoveInmateFromVisitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query operation returning an array of visits for a facility; the proxy passes StartDate
        ''' and EndDate unchanged and applies no filtering or ordering of its own.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsFromFacilityCardCodeByDate",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsFromFacilityCardCodeByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Five values; StartDate precedes EndDate, and both are Date, so swapping them
            ' compiles and sends an inverted range.
            Dim results() As Object = Me.Invoke("GetVisitsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials})
            ' An absent or nil array element gives Nothing rather than a zero-length array, so
            ' check for Nothing before looping over Length.
            Return CType(results(0),RemoteVisits())
        End Function
        
        Public Function BeginGetVisitsFromFacilityCardCodeByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The array reply is cast the same way as in the blocking form, after EndInvoke has
        ''' rethrown any failure.
        ''' </summary>
        Public Function EndGetVisitsFromFacilityCardCodeByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        Public Overloads Sub GetVisitsFromFacilityCardCodeByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitsFromFacilityCardCodeByDateAsync(SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full event-based overload; the typed completed event delivers the visit array to the
        ''' handler.
        ''' </summary>
        Public Overloads Sub GetVisitsFromFacilityCardCodeByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitsFromFacilityCardCodeByDateOperationCompleted Is Nothing) Then
                Me.GetVisitsFromFacilityCardCodeByDateOperationCompleted = AddressOf Me.OnGetVisitsFromFacilityCardCodeByDateOperationCompleted
            End If
            Me.InvokeAsync("GetVisitsFromFacilityCardCodeByDate", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, TokenCredentials}, Me.GetVisitsFromFacilityCardCodeByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitsFromFacilityCardCodeByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitsFromFacilityCardCodeByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitsFromFacilityCardCodeByDateCompleted(Me, New GetVisitsFromFacilityCardCodeByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a UserID filter to the facility date-range query, placed before the two dates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsByUserFromFacilityByDate",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsByUserFromFacilityByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Six values: token, facility code, UserID, StartDate, EndDate, then credentials; the
            ' order must match the signature for the positional pairing to hold.
            Dim results() As Object = Me.Invoke("GetVisitsByUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteVisits())
        End Function
        
        Public Function BeginGetVisitsByUserFromFacilityByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitsByUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same Nothing-or-array caveat as the facility-wide query applies to this result.
        ''' </summary>
        Public Function EndGetVisitsByUserFromFacilityByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        Public Overloads Sub GetVisitsByUserFromFacilityByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitsByUserFromFacilityByDateAsync(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back in the completed event, so it can carry the user and
        ''' range a handler needs to match the reply.
        ''' </summary>
        Public Overloads Sub GetVisitsByUserFromFacilityByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetVisitsByUserFromFacilityByDateOperationCompleted Is Nothing) Then
                Me.GetVisitsByUserFromFacilityByDateOperationCompleted = AddressOf Me.OnGetVisitsByUserFromFacilityByDateOperationCompleted
            End If
            Me.InvokeAsync("GetVisitsByUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsByUserFromFacilityByDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVisitsByUserFromFacilityByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVisitsByUserFromFacilityByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVisitsByUserFromFacilityByDateCompleted(Me, New GetVisitsByUserFromFacilityByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action is written as two literals joined with &amp;, which form one constant. The
        ''' split only shortens the line, and the joined text must still match the action the
        ''' service declares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.alvoza.com/Services/VisitationLogService/GetVisitsByVisitorAndUserFromF"& _ 
            "acilityByDate",  _
         RequestNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         ResponseNamespace:="http://deposits.alvoza.com/Services/VisitationLogService",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
         ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVisitsByVisitorAndUserFromFacilityByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal Visitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Visitor is a whole RemoteVisitor object, the same type GetVisitorsFromVisitorID
            ' returns, so a visitor fetched there can be passed here directly. XmlSerializer sends
            ' the whole object, not just an ID.
            Dim results() As Object = Me.Invoke("GetVisitsByVisitorAndUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, Visitor, UserID, StartDate, EndDate, TokenCredentials})
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' Seven operation values go into the array; callback and asyncState are kept by the client
        ''' for the completion.
        ''' </summary>
        Public Function BeginGetVisitsByVisitorAndUserFromFacilityByDate(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal Visitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVisitsByVisitorAndUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, Visitor, UserID, StartDate, EndDate, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any fault, and the first slot of the reply array is cast to the visit
        ''' array.
        ''' </summary>
        Public Function EndGetVisitsByVisitorAndUserFromFacilityByDate(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload below.
        ''' </summary>
        Public Overloads Sub GetVisitsByVisitorAndUserFromFacilityByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal Visitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents)
            Me.GetVisitsByVisitorAndUserFromFacilityByDateAsync(SecurityToken, FacilityCardCode, Visitor, UserID, StartDate, EndDate, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetVisitsByVisitorAndUserFromFacilityByDateAsync(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal Visitor As RemoteVisitor, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is cached per instance, as for the other operations.
            If (Me.GetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted Is Nothing) Then
                Me.GetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted = AddressOf Me.OnGetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted
            End If
            ' The cached delegate points at
            ' OnGetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted, which receives the
            ' InvokeCompletedEventArgs once the reply or an error is in.
            Me.InvokeAsync("GetVisitsByVisitorAndUserFromFacilityByDate", New Object() {SecurityToken, FacilityCardCode, Visitor, UserID, StartDate, EndDate, TokenCredentials}, Me.GetVisitsByVisitorAndUserFromFacilityByDateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
