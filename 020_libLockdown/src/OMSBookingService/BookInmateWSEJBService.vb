' Wraps one SOAP booking endpoint as 29 operations, and every one of them follows the same path.
' The caller's arguments are packed into an object array in parameter order. The array goes,
' together with the operation's name, to the base protocol's Invoke, BeginInvoke or InvokeAsync.
' The first slot of the reply is then cast to that operation's response type. Async completions
' come back through a per-operation callback field and a private handler, which repackages the
' outcome into the matching Completed event. The constructor and the shadowing Url and
' UseDefaultCredentials properties share one flag, and together they decide when the process's
' default credentials are attached to requests.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSBookingService
    
    ''' <summary>
    ''' Client for one SOAP binding of the booking service. Each operation comes in three forms that
    ''' share one wire contract: a blocking call, a Begin/End pair built on IAsyncResult, and an
    ''' ...Async method that reports through a ...Completed event. All three forms name the
    ''' operation by the same string. That string, the method attribute and the parameter list must
    ''' therefore change together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BookInmateWSEJBServiceSoapBinding", [Namespace]:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/")>  _
    Public Class BookInmateWSEJBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached completion delegate per operation. Each field is filled on the first ...Async
        ''' call for its operation and then reused, so it stays Nothing until that call. No other
        ''' code assigns these fields.
        ''' </summary>
        Private loadInmatePicturesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Passed to InvokeAsync by loadInmatePictureByPoseAsync and bound to
        ''' OnloadInmatePictureByPoseOperationCompleted. Pointing it at another operation's handler
        ''' would raise the wrong event with the wrong result type.
        ''' </summary>
        Private loadInmatePictureByPoseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetNextBookingNumberOperationCompleted on the first getNextBookingNumberAsync
        ''' call. Each later call on this instance reuses it.
        ''' </summary>
        Private getNextBookingNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getReleasesAfterDateBySystemDateAsync only. The date operations each keep their
        ''' own field, even though their shapes match.
        ''' </summary>
        Private getReleasesAfterDateBySystemDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpAllInmatesByPCPOperationCompleted. It is separate from the
        ''' lookUpInmateByPCP field below, so the two operations raise separate events.
        ''' </summary>
        Private lookUpAllInmatesByPCPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getBookingsAfterDateBySystemDateAsync, and is bound the first time that method
        ''' runs.
        ''' </summary>
        Private getBookingsAfterDateBySystemDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetActiveBookingsSimpleOperationCompleted. It is distinct from the
        ''' getActiveBookings and getActiveBookingRecords fields.
        ''' </summary>
        Private getActiveBookingsSimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves addUpdateInmate2Async. addUpdateInmateAsync has its own field further down.
        ''' </summary>
        Private addUpdateInmate2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetReleasesOperationCompleted when getReleasesAsync first runs.
        ''' </summary>
        Private getReleasesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves lookUpInmateByPCPAsync. It is kept apart from the lookUpAllInmatesByPCP field
        ''' above.
        ''' </summary>
        Private lookUpInmateByPCPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetReleasesAfterDateOperationCompleted on first use.
        ''' </summary>
        Private getReleasesAfterDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getActiveBookingsAsync, the String_1 variant of the active-bookings calls.
        ''' </summary>
        Private getActiveBookingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnloadInmatePicturesBySysidOperationCompleted. The lower-case id in the name
        ''' must match that handler and the Async method.
        ''' </summary>
        Private loadInmatePicturesBySysidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves lookUpInmateByInmateIdentifierAsync, and is bound on its first call.
        ''' </summary>
        Private lookUpInmateByInmateIdentifierOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpInmateByPinOperationCompleted when lookUpInmateByPinAsync first runs.
        ''' </summary>
        Private lookUpInmateByPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getImagesAfterDateAsync. getImagesAsync uses the separate field below.
        ''' </summary>
        Private getImagesAfterDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpInmateBySysIDOperationCompleted, the upper-case ID spelling, distinct
        ''' from the Sysid field above.
        ''' </summary>
        Private lookUpInmateBySysIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves addInmateAsync, and is bound on its first call.
        ''' </summary>
        Private addInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpInmateBySIDOperationCompleted on first use.
        ''' </summary>
        Private lookUpInmateBySIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getBookingsAfterDateAsync. The BySystemDate variant has its own field above.
        ''' </summary>
        Private getBookingsAfterDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetActiveBookingRecordsOperationCompleted when getActiveBookingRecordsAsync
        ''' first runs.
        ''' </summary>
        Private getActiveBookingRecordsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves lookUpAllInmatesByPinAsync. It is separate from the single-result
        ''' lookUpInmateByPin field.
        ''' </summary>
        Private lookUpAllInmatesByPinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OngetBookingsOperationCompleted on the first getBookingsAsync call.
        ''' </summary>
        Private getBookingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves bookNewInmateAsync. bookNewInmateWithTranslationAsync uses its own field.
        ''' </summary>
        Private bookNewInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpInmateByFBIIDOperationCompleted on first use.
        ''' </summary>
        Private lookUpInmateByFBIIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves getImagesAsync, and is bound on its first call.
        ''' </summary>
        Private getImagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnaddUpdateInmateOperationCompleted. It is distinct from the addUpdateInmate2
        ''' field above.
        ''' </summary>
        Private addUpdateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves bookNewInmateWithTranslationAsync, the one three-string operation.
        ''' </summary>
        Private bookNewInmateWithTranslationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnlookUpInmateByCIDOperationCompleted when lookUpInmateByCIDAsync first runs.
        ''' </summary>
        Private lookUpInmateByCIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the starting address was not
        ''' local. While it stays False, the Url setter may still turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings rather than from a parameter, so the
        ''' address can change through configuration alone. A malformed setting makes the Uri parse
        ''' in IsLocalFileSystemWebService throw here, before any request is sent.
        ''' </summary>
        Public Sub New()
            ' The base constructor must run before Url can be assigned, because the assignment
            ' below writes through to base-class state.
            MyBase.New
            ' This assignment goes through the shadowing Url setter. The flag still holds its
            ' Boolean default of False at this point, so the setter's rule depends only on what
            ' the base reports as the old address. Even if the rule fires, it writes False to a
            ' base credential setting that has not yet been turned on.
            Me.Url = Global.libLockdown.Settings.Default.libLockdown_OMSBookingService_BookInmateWSEJBService
            ' A local address (host named localhost, port 1024 or above) switches on the default
            ' credentials of the current process. The choice is marked as automatic so that a
            ' later move to a remote address can withdraw it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing setter, which also sets the explicit flag to
                ' True. That is why the next statement must come after it: swapping the two lines
                ' would leave the flag True and freeze the credentials on.
                Me.UseDefaultCredentials = true
                ' False here means the class made this choice, not the caller. The Url setter
                ' depends on that distinction.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting address, the current credential setting is treated as
                ' final, and later changes to Url never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This shadows the base property rather than overriding it. Code that holds this object as
        ''' SoapHttpClientProtocol or WebClientProtocol reaches the base Url directly and skips the
        ''' credential rule in the setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly. The getter applies no rule; only the setter does.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address was local, default credentials
                ' were switched on by the class rather than the caller, and the new address is not
                ' local. Example: moving from localhost on port 8080 to a named remote host turns
                ' them off. Moving between two local ports leaves them on. A caller who has set
                ' UseDefaultCredentials keeps that setting whatever the address. MyBase.Url is
                ' read here before the assignment below; storing first would compare the new
                ' address with itself.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property so the explicit flag stays False; the
                    ' shadowing setter would record the change as the caller's choice. Once
                    ' credentials are off, moving back to a local address does not switch them on
                    ' again, because only the constructor ever sets them to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored last, after the old one has been examined.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this shadows the base property. Setting it through a base-type reference skips
        ''' the flag below and leaves the automatic rule in force.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value, whether that value was set by the constructor, by the
                ' Url rule or by the caller.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written first and the flag second. Both happen on every
                ' assignment, with no comparison against the current value.
                MyBase.UseDefaultCredentials = value
                ' Any assignment through this property makes the choice permanent for the life of
                ' the instance, even when it writes the value already in place. Nothing resets the
                ' flag to False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event per operation, raised only by the ...Async form of that operation; the
        ''' blocking and Begin/End forms never raise it. Handlers run on the synchronization context
        ''' captured when the ...Async call started, such as a UI thread, not on the thread that
        ''' finished the request.
        ''' </summary>
        Public Event loadInmatePicturesCompleted As loadInmatePicturesCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnloadInmatePictureByPoseOperationCompleted. A handler attached after that
        ''' method has run misses the result for that request.
        ''' </summary>
        Public Event loadInmatePictureByPoseCompleted As loadInmatePictureByPoseCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetNextBookingNumberOperationCompleted with the base results, error,
        ''' cancel flag and user state.
        ''' </summary>
        Public Event getNextBookingNumberCompleted As getNextBookingNumberCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for getReleasesAfterDateBySystemDateAsync calls. getReleasesAfterDateAsync
        ''' raises its own event.
        ''' </summary>
        Public Event getReleasesAfterDateBySystemDateCompleted As getReleasesAfterDateBySystemDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpAllInmatesByPCPOperationCompleted.
        ''' </summary>
        Public Event lookUpAllInmatesByPCPCompleted As lookUpAllInmatesByPCPCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for getBookingsAfterDateBySystemDateAsync calls.
        ''' </summary>
        Public Event getBookingsAfterDateBySystemDateCompleted As getBookingsAfterDateBySystemDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetActiveBookingsSimpleOperationCompleted.
        ''' </summary>
        Public Event getActiveBookingsSimpleCompleted As getActiveBookingsSimpleCompletedEventHandler
        
        ''' <summary>
        ''' Raised for addUpdateInmate2Async. addUpdateInmateAsync completions arrive on
        ''' addUpdateInmateCompleted instead.
        ''' </summary>
        Public Event addUpdateInmate2Completed As addUpdateInmate2CompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetReleasesOperationCompleted.
        ''' </summary>
        Public Event getReleasesCompleted As getReleasesCompletedEventHandler
        
        ''' <summary>
        ''' Raised for lookUpInmateByPCPAsync. It is separate from the
        ''' lookUpAllInmatesByPCPCompleted event.
        ''' </summary>
        Public Event lookUpInmateByPCPCompleted As lookUpInmateByPCPCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetReleasesAfterDateOperationCompleted.
        ''' </summary>
        Public Event getReleasesAfterDateCompleted As getReleasesAfterDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised for getActiveBookingsAsync calls only.
        ''' </summary>
        Public Event getActiveBookingsCompleted As getActiveBookingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnloadInmatePicturesBySysidOperationCompleted.
        ''' </summary>
        Public Event loadInmatePicturesBySysidCompleted As loadInmatePicturesBySysidCompletedEventHandler
        
        ''' <summary>
        ''' Raised for lookUpInmateByInmateIdentifierAsync calls.
        ''' </summary>
        Public Event lookUpInmateByInmateIdentifierCompleted As lookUpInmateByInmateIdentifierCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpInmateByPinOperationCompleted.
        ''' </summary>
        Public Event lookUpInmateByPinCompleted As lookUpInmateByPinCompletedEventHandler
        
        ''' <summary>
        ''' Raised for getImagesAfterDateAsync. It is distinct from getImagesCompleted.
        ''' </summary>
        Public Event getImagesAfterDateCompleted As getImagesAfterDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpInmateBySysIDOperationCompleted.
        ''' </summary>
        Public Event lookUpInmateBySysIDCompleted As lookUpInmateBySysIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised for addInmateAsync calls.
        ''' </summary>
        Public Event addInmateCompleted As addInmateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpInmateBySIDOperationCompleted.
        ''' </summary>
        Public Event lookUpInmateBySIDCompleted As lookUpInmateBySIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised for getBookingsAfterDateAsync calls.
        ''' </summary>
        Public Event getBookingsAfterDateCompleted As getBookingsAfterDateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetActiveBookingRecordsOperationCompleted.
        ''' </summary>
        Public Event getActiveBookingRecordsCompleted As getActiveBookingRecordsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for lookUpAllInmatesByPinAsync calls.
        ''' </summary>
        Public Event lookUpAllInmatesByPinCompleted As lookUpAllInmatesByPinCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetBookingsOperationCompleted.
        ''' </summary>
        Public Event getBookingsCompleted As getBookingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised for bookNewInmateAsync. A handler here is the only place an async booking error
        ''' becomes visible.
        ''' </summary>
        Public Event bookNewInmateCompleted As bookNewInmateCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpInmateByFBIIDOperationCompleted.
        ''' </summary>
        Public Event lookUpInmateByFBIIDCompleted As lookUpInmateByFBIIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised for getImagesAsync calls.
        ''' </summary>
        Public Event getImagesCompleted As getImagesCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnaddUpdateInmateOperationCompleted.
        ''' </summary>
        Public Event addUpdateInmateCompleted As addUpdateInmateCompletedEventHandler
        
        ''' <summary>
        ''' Raised for bookNewInmateWithTranslationAsync calls.
        ''' </summary>
        Public Event bookNewInmateWithTranslationCompleted As bookNewInmateWithTranslationCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnlookUpInmateByCIDOperationCompleted, the last operation in the class.
        ''' </summary>
        Public Event lookUpInmateByCIDCompleted As lookUpInmateByCIDCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped: the request body is one element named after the operation in
        ''' the request namespace, with one child per parameter. The child element names are the
        ''' parameter names as written here, so renaming arg0 or any String_n parameter changes what
        ''' the service receives. Unqualified form means those children carry no namespace of their
        ''' own. The empty first argument sends an empty SOAPAction, so the header carries nothing
        ''' that tells one operation from another.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loadInmatePictures(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As LoadInmatePicturesRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> loadInmatePicturesResponseReturn
            ' Invoke uses this string to find the method and read its attributes, so it must match
            ' the method name exactly, including case. The object array must list the arguments in
            ' parameter order. A SOAP fault surfaces as a SoapException and a transport failure as
            ' a WebException; neither is caught here.
            Dim results() As Object = Me.Invoke("loadInmatePictures", New Object() {arg0})
            ' The reply is the single unqualified element named return. If that element is absent,
            ' the cast yields Nothing rather than failing, so callers should expect Nothing as
            ' well as a filled object.
            Return CType(results(0),loadInmatePicturesResponseReturn)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The name string again locates the
        ''' attribute-bearing method above, so that method must stay even if only this form is used.
        ''' callback and asyncState go to the base class unchanged.
        ''' </summary>
        Public Function BeginloadInmatePictures(ByVal arg0 As LoadInmatePicturesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list the same single argument in the same slot as the blocking form,
            ' since both are described by the one attributed method.
            Return Me.BeginInvoke("loadInmatePictures", New Object() {arg0}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginloadInmatePictures. A result from another
        ''' operation's Begin call fails the cast below.
        ''' </summary>
        Public Function EndloadInmatePictures(ByVal asyncResult As System.IAsyncResult) As loadInmatePicturesResponseReturn
            ' Blocks until the request finishes if it has not already. Faults and transport errors
            ' from the request are thrown here, not from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 carries the return element. With no ByRef parameters on the operation, no
            ' later slots exist to read.
            Return CType(results(0),loadInmatePicturesResponseReturn)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with userState set to Nothing; the completed event then
        ''' reports Nothing as its UserState.
        ''' </summary>
        Public Overloads Sub loadInmatePicturesAsync(ByVal arg0 As LoadInmatePicturesRequest)
            ' Passing Nothing leaves this call without a distinct token, so CancelAsync cannot
            ' single it out from other calls started the same way.
            Me.loadInmatePicturesAsync(arg0, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged on the completed event and is the value CancelAsync uses
        ''' to find this call. The base class rejects a non-null userState that is still attached to
        ''' another pending call on this instance.
        ''' </summary>
        Public Overloads Sub loadInmatePicturesAsync(ByVal arg0 As LoadInmatePicturesRequest, ByVal userState As Object)
            ' The delegate is created once per instance and kept in its field, so repeated calls
            ' reuse it.
            If (Me.loadInmatePicturesOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance's handler, so completions raise events on
                ' the object that started the request.
                Me.loadInmatePicturesOperationCompleted = AddressOf Me.OnloadInmatePicturesOperationCompleted
            End If
            ' Returns at once. The result and any request error arrive through
            ' OnloadInmatePicturesOperationCompleted, not from this call.
            Me.InvokeAsync("loadInmatePictures", New Object() {arg0}, Me.loadInmatePicturesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the request finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnloadInmatePicturesOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field. With no handler attached, the outcome is
            ' dropped, including any error.
            If (Not (Me.loadInmatePicturesCompletedEvent) Is Nothing) Then
                ' The argument is expected to be InvokeCompletedEventArgs; any other type fails
                ' this cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unread. This method neither
                ' throws the error nor checks for cancellation, so both are left to the handler.
                RaiseEvent loadInmatePicturesCompleted(Me, New loadInmatePicturesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as elements String_1 and String_2 in that order; swapping the
        ''' arguments swaps the elements. The other forms of this operation follow the same pattern
        ''' as loadInmatePictures.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loadInmatePictureByPose(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> loadInmatePictureByPoseResponseReturn
            ' The array holds two slots, String_1 then String_2, matching the two parameters
            ' declared above. Reordering the slots sends each value under the other element's
            ' name.
            Dim results() As Object = Me.Invoke("loadInmatePictureByPose", New Object() {String_1, String_2})
            ' results(0) is the deserialized return element, cast to the pose-specific response
            ' type.
            Return CType(results(0),loadInmatePictureByPoseResponseReturn)
        End Function
        
        ''' <summary>
        ''' Takes the same two strings as the blocking form, then the completion callback and a
        ''' state object that the caller reads back from the returned IAsyncResult.
        ''' </summary>
        Public Function BeginloadInmatePictureByPose(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation string as the blocking form, so both build an identical
            ' request body.
            Return Me.BeginInvoke("loadInmatePictureByPose", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndloadInmatePictureByPose(ByVal asyncResult As System.IAsyncResult) As loadInmatePictureByPoseResponseReturn
            ' The asyncResult argument must come from BeginloadInmatePictureByPose on this same
            ' instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply without a return element gives Nothing here, just as in the blocking form.
            Return CType(results(0),loadInmatePictureByPoseResponseReturn)
        End Function
        
        Public Overloads Sub loadInmatePictureByPoseAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Supplies Nothing as the user state, which is then what the completed event reports.
            Me.loadInmatePictureByPoseAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub loadInmatePictureByPoseAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' The lazy check means the delegate is created on the first async call for this
            ' operation and reused after that.
            If (Me.loadInmatePictureByPoseOperationCompleted Is Nothing) Then
                Me.loadInmatePictureByPoseOperationCompleted = AddressOf Me.OnloadInmatePictureByPoseOperationCompleted
            End If
            ' Returns before the request finishes. The two strings are captured in the array now,
            ' so changing the caller's variables afterwards does not alter what is sent.
            Me.InvokeAsync("loadInmatePictureByPose", New Object() {String_1, String_2}, Me.loadInmatePictureByPoseOperationCompleted, userState)
        End Sub
        
        Private Sub OnloadInmatePictureByPoseOperationCompleted(ByVal arg As Object)
            ' Checks the VB-declared backing field of the event. Doing so skips building the event
            ' arguments when nobody is listening.
            If (Not (Me.loadInmatePictureByPoseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the raw Results array; slot 0 of that array is the
                ' response object.
                RaiseEvent loadInmatePictureByPoseCompleted(Me, New loadInmatePictureByPoseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string, sent as element String_1. Each call is a separate request: this class
        ''' neither caches nor reserves a number, so two calls made at once each get whatever the
        ''' service returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNextBookingNumber(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getNextBookingNumberResponseReturn
            ' A single-slot array holding String_1. Concurrent calls share no state here beyond
            ' the instance's settings.
            Dim results() As Object = Me.Invoke("getNextBookingNumber", New Object() {String_1})
            ' Cast to getNextBookingNumberResponseReturn. An empty reply gives Nothing rather than
            ' a number object.
            Return CType(results(0),getNextBookingNumberResponseReturn)
        End Function
        
        ''' <summary>
        ''' The Begin form of getNextBookingNumber. Pair it with EndgetNextBookingNumber to collect
        ''' the result or the error.
        ''' </summary>
        Public Function BegingetNextBookingNumber(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and one-slot array as the blocking call.
            Return Me.BeginInvoke("getNextBookingNumber", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndgetNextBookingNumber(ByVal asyncResult As System.IAsyncResult) As getNextBookingNumberResponseReturn
            ' Errors from the request surface at this line, including faults from the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form, applied to the completed call's results.
            Return CType(results(0),getNextBookingNumberResponseReturn)
        End Function
        
        Public Overloads Sub getNextBookingNumberAsync(ByVal String_1 As String)
            ' Delegates to the overload below with a Nothing user state.
            Me.getNextBookingNumberAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub getNextBookingNumberAsync(ByVal String_1 As String, ByVal userState As Object)
            ' The field stays Nothing until the first async call and is reused from then on.
            If (Me.getNextBookingNumberOperationCompleted Is Nothing) Then
                Me.getNextBookingNumberOperationCompleted = AddressOf Me.OngetNextBookingNumberOperationCompleted
            End If
            ' The request starts here and this method returns straight away. The outcome arrives
            ' later through OngetNextBookingNumberOperationCompleted.
            Me.InvokeAsync("getNextBookingNumber", New Object() {String_1}, Me.getNextBookingNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OngetNextBookingNumberOperationCompleted(ByVal arg As Object)
            ' When no handler is attached the completion is ignored, so a failed request leaves no
            ' trace.
            If (Not (Me.getNextBookingNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled pass through unchanged. The handler has to inspect them
                ' before using the result.
                RaiseEvent getNextBookingNumberCompleted(Me, New getNextBookingNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date_1Specified is never written as an element. When it is False, the serializer omits
        ''' Date_1 entirely, and the service receives no date whatever Date_1 holds. When it is
        ''' True, Date_1 is sent, followed by Jlocat_2. The third element here is named Jlocat_2,
        ''' while getReleasesAfterDate names it String_2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getReleasesAfterDateBySystemDate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Date_1 As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal Date_1Specified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getReleasesAfterDateBySystemDateResponseReturn
            ' Date_1Specified keeps its slot in the array even though it is not serialized,
            ' because slots are matched to parameters by position.
            Dim results() As Object = Me.Invoke("getReleasesAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2})
            ' Three slots are sent into Invoke even though only two values travel: Date_1, when
            ' its flag is True, and Jlocat_2. Date_1's Kind controls the text the serializer
            ' writes, with a local offset for Local, Z for Utc, and no zone for Unspecified.
            Return CType(results(0),getReleasesAfterDateBySystemDateResponseReturn)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same Date_1, Date_1Specified and Jlocat_2 in the same order as
        ''' the blocking call.
        ''' </summary>
        Public Function BegingetReleasesAfterDateBySystemDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The flag keeps its middle slot here too. Dropping it would shift Jlocat_2 into the
            ' Boolean position.
            Return Me.BeginInvoke("getReleasesAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2}, callback, asyncState)
        End Function
        
        Public Function EndgetReleasesAfterDateBySystemDate(ByVal asyncResult As System.IAsyncResult) As getReleasesAfterDateBySystemDateResponseReturn
            ' Needs the IAsyncResult from BegingetReleasesAfterDateBySystemDate on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast to the BySystemDate response type. The response from getReleasesAfterDate is a
            ' different type.
            Return CType(results(0),getReleasesAfterDateBySystemDateResponseReturn)
        End Function
        
        Public Overloads Sub getReleasesAfterDateBySystemDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String)
            ' Forwards all three values plus a Nothing user state.
            Me.getReleasesAfterDateBySystemDateAsync(Date_1, Date_1Specified, Jlocat_2, Nothing)
        End Sub
        
        Public Overloads Sub getReleasesAfterDateBySystemDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String, ByVal userState As Object)
            ' The delegate is created here on the first use of this operation.
            If (Me.getReleasesAfterDateBySystemDateOperationCompleted Is Nothing) Then
                Me.getReleasesAfterDateBySystemDateOperationCompleted = AddressOf Me.OngetReleasesAfterDateBySystemDateOperationCompleted
            End If
            ' The same three-slot array as the blocking form. Passing False for Date_1Specified
            ' sends only Jlocat_2.
            Me.InvokeAsync("getReleasesAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2}, Me.getReleasesAfterDateBySystemDateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetReleasesAfterDateBySystemDateOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and the result is discarded, when the event has no subscribers.
            If (Not (Me.getReleasesAfterDateBySystemDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The repackaged arguments carry the same user state object that was given to the
                ' Async call.
                RaiseEvent getReleasesAfterDateBySystemDateCompleted(Me, New getReleasesAfterDateBySystemDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2. In this class it differs from
        ''' lookUpInmateByPCP only in operation name and return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpAllInmatesByPCP(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpAllInmatesByPCPResponseReturn
            ' Two slots, String_1 then String_2. These element names and this order are shared
            ' with lookUpInmateByPCP.
            Dim results() As Object = Me.Invoke("lookUpAllInmatesByPCP", New Object() {String_1, String_2})
            ' Cast to the lookUpAllInmatesByPCP response type. This is what keeps the two PCP
            ' operations apart on the receiving side.
            Return CType(results(0),lookUpAllInmatesByPCPResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the same two strings, then the callback and the caller's state.
        ''' </summary>
        Public Function BeginlookUpAllInmatesByPCP(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation string must match the blocking method name exactly, including the
            ' upper-case PCP.
            Return Me.BeginInvoke("lookUpAllInmatesByPCP", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpAllInmatesByPCP(ByVal asyncResult As System.IAsyncResult) As lookUpAllInmatesByPCPResponseReturn
            ' Waits for completion if needed and rethrows the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads slot 0 of the completed results and casts it as the blocking form does.
            Return CType(results(0),lookUpAllInmatesByPCPResponseReturn)
        End Function
        
        Public Overloads Sub lookUpAllInmatesByPCPAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload; the completed event then reports a Nothing user state.
            Me.lookUpAllInmatesByPCPAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpAllInmatesByPCPAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Lazily binds the handler on the first async call for this operation.
            If (Me.lookUpAllInmatesByPCPOperationCompleted Is Nothing) Then
                Me.lookUpAllInmatesByPCPOperationCompleted = AddressOf Me.OnlookUpAllInmatesByPCPOperationCompleted
            End If
            ' Starts the request without waiting. The reply and any error come back through the
            ' handler below.
            Me.InvokeAsync("lookUpAllInmatesByPCP", New Object() {String_1, String_2}, Me.lookUpAllInmatesByPCPOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpAllInmatesByPCPOperationCompleted(ByVal arg As Object)
            ' Skips the event, and drops the outcome, when no handler is subscribed.
            If (Not (Me.lookUpAllInmatesByPCPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through without inspecting any of
                ' them.
                RaiseEvent lookUpAllInmatesByPCPCompleted(Me, New lookUpAllInmatesByPCPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same Specified rule as getReleasesAfterDateBySystemDate applies: with
        ''' Date_1Specified False, no date element is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBookingsAfterDateBySystemDate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Date_1 As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal Date_1Specified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Jlocat_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getBookingsAfterDateBySystemDateResponseReturn
            ' Date_1Specified sits in the middle slot, matching the parameter list, even though it
            ' is not written as an element.
            Dim results() As Object = Me.Invoke("getBookingsAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2})
            ' Cast to the BySystemDate bookings response type.
            Return CType(results(0),getBookingsAfterDateBySystemDateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the same three values as the blocking call, in the same order.
        ''' </summary>
        Public Function BegingetBookingsAfterDateBySystemDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-slot array and operation string as the blocking form.
            Return Me.BeginInvoke("getBookingsAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2}, callback, asyncState)
        End Function
        
        Public Function EndgetBookingsAfterDateBySystemDate(ByVal asyncResult As System.IAsyncResult) As getBookingsAfterDateBySystemDateResponseReturn
            ' Rethrows the request's error, if any, at the point where the caller collects the
            ' result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 is the return element. It is Nothing when the reply carries none.
            Return CType(results(0),getBookingsAfterDateBySystemDateResponseReturn)
        End Function
        
        Public Overloads Sub getBookingsAfterDateBySystemDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String)
            ' Forwards the three values with a Nothing user state.
            Me.getBookingsAfterDateBySystemDateAsync(Date_1, Date_1Specified, Jlocat_2, Nothing)
        End Sub
        
        Public Overloads Sub getBookingsAfterDateBySystemDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal Jlocat_2 As String, ByVal userState As Object)
            ' Binds the completion handler only once per instance.
            If (Me.getBookingsAfterDateBySystemDateOperationCompleted Is Nothing) Then
                Me.getBookingsAfterDateBySystemDateOperationCompleted = AddressOf Me.OngetBookingsAfterDateBySystemDateOperationCompleted
            End If
            ' Returns at once. Setting Date_1Specified to False sends only Jlocat_2.
            Me.InvokeAsync("getBookingsAfterDateBySystemDate", New Object() {Date_1, Date_1Specified, Jlocat_2}, Me.getBookingsAfterDateBySystemDateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetBookingsAfterDateBySystemDateOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field before raising it.
            If (Not (Me.getBookingsAfterDateBySystemDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are built from the base completion data without checking
                ' Error.
                RaiseEvent getBookingsAfterDateBySystemDateCompleted(Me, New getBookingsAfterDateBySystemDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single element is named jlocat in lower case, taken from the parameter name.
        ''' getActiveBookings sends String_1 instead, so the two are not interchangeable on the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getActiveBookingsSimple(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal jlocat As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getActiveBookingsSimpleResponseReturn
            ' A single slot holding jlocat. Its parameter name becomes the element name on the
            ' wire.
            Dim results() As Object = Me.Invoke("getActiveBookingsSimple", New Object() {jlocat})
            ' Cast to the Simple response type, which is distinct from the getActiveBookings
            ' response.
            Return CType(results(0),getActiveBookingsSimpleResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form taking jlocat, the callback and the caller's state.
        ''' </summary>
        Public Function BegingetActiveBookingsSimple(ByVal jlocat As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array and operation string match the blocking call.
            Return Me.BeginInvoke("getActiveBookingsSimple", New Object() {jlocat}, callback, asyncState)
        End Function
        
        Public Function EndgetActiveBookingsSimple(ByVal asyncResult As System.IAsyncResult) As getActiveBookingsSimpleResponseReturn
            ' Collects the finished request, throwing its error here if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same slot-0 cast as the blocking form.
            Return CType(results(0),getActiveBookingsSimpleResponseReturn)
        End Function
        
        Public Overloads Sub getActiveBookingsSimpleAsync(ByVal jlocat As String)
            ' Supplies Nothing as the user state.
            Me.getActiveBookingsSimpleAsync(jlocat, Nothing)
        End Sub
        
        Public Overloads Sub getActiveBookingsSimpleAsync(ByVal jlocat As String, ByVal userState As Object)
            ' The first async call creates the callback and later calls reuse it.
            If (Me.getActiveBookingsSimpleOperationCompleted Is Nothing) Then
                Me.getActiveBookingsSimpleOperationCompleted = AddressOf Me.OngetActiveBookingsSimpleOperationCompleted
            End If
            ' The jlocat value is placed in the array now and sent when the request runs.
            Me.InvokeAsync("getActiveBookingsSimple", New Object() {jlocat}, Me.getActiveBookingsSimpleOperationCompleted, userState)
        End Sub
        
        Private Sub OngetActiveBookingsSimpleOperationCompleted(ByVal arg As Object)
            ' Skips raising when the event has no handler attached.
            If (Not (Me.getActiveBookingsSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results for subscribers of getActiveBookingsSimpleCompleted.
                RaiseEvent getActiveBookingsSimpleCompleted(Me, New getActiveBookingsSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AddUpdateBookingRequest2 under element UpdateBooking. addUpdateInmate uses a
        ''' different request type under element AddUpdateBooking, so the two operations take
        ''' different payloads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addUpdateInmate2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal UpdateBooking As AddUpdateBookingRequest2) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> addUpdateInmate2ResponseReturn
            ' A single slot holding the UpdateBooking object. Its public members are serialized as
            ' children of the UpdateBooking element.
            Dim results() As Object = Me.Invoke("addUpdateInmate2", New Object() {UpdateBooking})
            ' Cast to addUpdateInmate2ResponseReturn.
            Return CType(results(0),addUpdateInmate2ResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the same request object, the callback and the state.
        ''' </summary>
        Public Function BeginaddUpdateInmate2(ByVal UpdateBooking As AddUpdateBookingRequest2, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request object is held in the array until it is sent. Changing it before the
            ' send may change what goes out.
            Return Me.BeginInvoke("addUpdateInmate2", New Object() {UpdateBooking}, callback, asyncState)
        End Function
        
        Public Function EndaddUpdateInmate2(ByVal asyncResult As System.IAsyncResult) As addUpdateInmate2ResponseReturn
            ' Waits for the request if needed and surfaces its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),addUpdateInmate2ResponseReturn)
        End Function
        
        Public Overloads Sub addUpdateInmate2Async(ByVal UpdateBooking As AddUpdateBookingRequest2)
            ' Convenience overload with a Nothing user state.
            Me.addUpdateInmate2Async(UpdateBooking, Nothing)
        End Sub
        
        Public Overloads Sub addUpdateInmate2Async(ByVal UpdateBooking As AddUpdateBookingRequest2, ByVal userState As Object)
            ' Creates the callback on the first async update and reuses it afterwards.
            If (Me.addUpdateInmate2OperationCompleted Is Nothing) Then
                Me.addUpdateInmate2OperationCompleted = AddressOf Me.OnaddUpdateInmate2OperationCompleted
            End If
            ' Returns immediately. The service's reply arrives through
            ' OnaddUpdateInmate2OperationCompleted.
            Me.InvokeAsync("addUpdateInmate2", New Object() {UpdateBooking}, Me.addUpdateInmate2OperationCompleted, userState)
        End Sub
        
        Private Sub OnaddUpdateInmate2OperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of this update, including any error, is
            ' dropped.
            If (Not (Me.addUpdateInmate2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base results unchanged to the addUpdateInmate2Completed
                ' subscribers.
                RaiseEvent addUpdateInmate2Completed(Me, New addUpdateInmate2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One request object, sent under element arg0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getReleases(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As GetReleasesRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getReleasesResponseReturn
            ' One slot holding the GetReleasesRequest, serialized under the element arg0.
            Dim results() As Object = Me.Invoke("getReleases", New Object() {arg0})
            ' Cast to getReleasesResponseReturn; a missing return element gives Nothing.
            Return CType(results(0),getReleasesResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BegingetReleases(ByVal arg0 As GetReleasesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("getReleases", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetReleases(ByVal asyncResult As System.IAsyncResult) As getReleasesResponseReturn
            ' Rethrows any request error when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),getReleasesResponseReturn)
        End Function
        
        Public Overloads Sub getReleasesAsync(ByVal arg0 As GetReleasesRequest)
            ' Passes Nothing as the user state.
            Me.getReleasesAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub getReleasesAsync(ByVal arg0 As GetReleasesRequest, ByVal userState As Object)
            ' Binds the handler once per instance, on the first async call.
            If (Me.getReleasesOperationCompleted Is Nothing) Then
                Me.getReleasesOperationCompleted = AddressOf Me.OngetReleasesOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("getReleases", New Object() {arg0}, Me.getReleasesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetReleasesOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no subscribers.
            If (Not (Me.getReleasesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getReleasesCompleted with the base completion data.
                RaiseEvent getReleasesCompleted(Me, New getReleasesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateByPCP(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateByPCPResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpInmateByPCP", New Object() {String_1, String_2})
            ' Cast to the single-inmate PCP response type, which differs from the
            ' lookUpAllInmatesByPCP result.
            Return CType(results(0),lookUpInmateByPCPResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateByPCP(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpInmateByPCP", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateByPCP(ByVal asyncResult As System.IAsyncResult) As lookUpInmateByPCPResponseReturn
            ' Surfaces the request's error here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts slot 0 as the blocking form does.
            Return CType(results(0),lookUpInmateByPCPResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateByPCPAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload; the user state is Nothing.
            Me.lookUpInmateByPCPAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateByPCPAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.lookUpInmateByPCPOperationCompleted Is Nothing) Then
                Me.lookUpInmateByPCPOperationCompleted = AddressOf Me.OnlookUpInmateByPCPOperationCompleted
            End If
            ' Returns before the request completes.
            Me.InvokeAsync("lookUpInmateByPCP", New Object() {String_1, String_2}, Me.lookUpInmateByPCPOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateByPCPOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed.
            If (Not (Me.lookUpInmateByPCPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data to lookUpInmateByPCPCompleted.
                RaiseEvent lookUpInmateByPCPCompleted(Me, New lookUpInmateByPCPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same Specified rule applies; the third element is String_2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getReleasesAfterDate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Date_1 As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal Date_1Specified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getReleasesAfterDateResponseReturn
            ' Three slots: the date, its Specified flag and String_2. For example, Date_1Specified
            ' False with String_2 set sends a body containing only String_2.
            Dim results() As Object = Me.Invoke("getReleasesAfterDate", New Object() {Date_1, Date_1Specified, String_2})
            ' Cast to getReleasesAfterDateResponseReturn.
            Return CType(results(0),getReleasesAfterDateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the same three values, then the callback and the state.
        ''' </summary>
        Public Function BegingetReleasesAfterDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The flag stays in the middle slot so that String_2 lines up with its parameter.
            Return Me.BeginInvoke("getReleasesAfterDate", New Object() {Date_1, Date_1Specified, String_2}, callback, asyncState)
        End Function
        
        Public Function EndgetReleasesAfterDate(ByVal asyncResult As System.IAsyncResult) As getReleasesAfterDateResponseReturn
            ' Needs the IAsyncResult from BegingetReleasesAfterDate on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),getReleasesAfterDateResponseReturn)
        End Function
        
        Public Overloads Sub getReleasesAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String)
            ' Forwards the three values with a Nothing user state.
            Me.getReleasesAfterDateAsync(Date_1, Date_1Specified, String_2, Nothing)
        End Sub
        
        Public Overloads Sub getReleasesAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal userState As Object)
            ' Binds the handler on the first async call for this operation.
            If (Me.getReleasesAfterDateOperationCompleted Is Nothing) Then
                Me.getReleasesAfterDateOperationCompleted = AddressOf Me.OngetReleasesAfterDateOperationCompleted
            End If
            ' Returns immediately; the date is boxed into the array as a value.
            Me.InvokeAsync("getReleasesAfterDate", New Object() {Date_1, Date_1Specified, String_2}, Me.getReleasesAfterDateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetReleasesAfterDateOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.getReleasesAfterDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getReleasesAfterDateCompleted with the raw results.
                RaiseEvent getReleasesAfterDateCompleted(Me, New getReleasesAfterDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string, sent as element String_1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getActiveBookings(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getActiveBookingsResponseReturn
            ' One slot holding String_1. Compare getActiveBookingsSimple, which sends jlocat.
            Dim results() As Object = Me.Invoke("getActiveBookings", New Object() {String_1})
            ' Cast to getActiveBookingsResponseReturn.
            Return CType(results(0),getActiveBookingsResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with String_1, the callback and the state.
        ''' </summary>
        Public Function BegingetActiveBookings(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("getActiveBookings", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndgetActiveBookings(ByVal asyncResult As System.IAsyncResult) As getActiveBookingsResponseReturn
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 cast, as in the blocking form.
            Return CType(results(0),getActiveBookingsResponseReturn)
        End Function
        
        Public Overloads Sub getActiveBookingsAsync(ByVal String_1 As String)
            ' Supplies Nothing as the user state.
            Me.getActiveBookingsAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub getActiveBookingsAsync(ByVal String_1 As String, ByVal userState As Object)
            ' Binds the callback once per instance.
            If (Me.getActiveBookingsOperationCompleted Is Nothing) Then
                Me.getActiveBookingsOperationCompleted = AddressOf Me.OngetActiveBookingsOperationCompleted
            End If
            ' Starts the request without waiting for it.
            Me.InvokeAsync("getActiveBookings", New Object() {String_1}, Me.getActiveBookingsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetActiveBookingsOperationCompleted(ByVal arg As Object)
            ' Skips the event when no one is listening.
            If (Not (Me.getActiveBookingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to getActiveBookingsCompleted.
                RaiseEvent getActiveBookingsCompleted(Me, New getActiveBookingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name spells Sysid, while lookUpInmateBySysID spells SysID. XML names are
        ''' case-sensitive, so each spelling must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loadInmatePicturesBySysid(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> loadInmatePicturesBySysidResponseReturn
            ' One slot holding String_1, sent under the Sysid-spelled operation.
            Dim results() As Object = Me.Invoke("loadInmatePicturesBySysid", New Object() {String_1})
            ' Cast to loadInmatePicturesBySysidResponseReturn.
            Return CType(results(0),loadInmatePicturesBySysidResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with String_1, the callback and the state.
        ''' </summary>
        Public Function BeginloadInmatePicturesBySysid(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation string must keep the Sysid spelling used by the blocking method.
            Return Me.BeginInvoke("loadInmatePicturesBySysid", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndloadInmatePicturesBySysid(ByVal asyncResult As System.IAsyncResult) As loadInmatePicturesBySysidResponseReturn
            ' Collects the finished request, throwing its error if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),loadInmatePicturesBySysidResponseReturn)
        End Function
        
        Public Overloads Sub loadInmatePicturesBySysidAsync(ByVal String_1 As String)
            ' Convenience overload with a Nothing user state.
            Me.loadInmatePicturesBySysidAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub loadInmatePicturesBySysidAsync(ByVal String_1 As String, ByVal userState As Object)
            ' Creates the callback on the first async call.
            If (Me.loadInmatePicturesBySysidOperationCompleted Is Nothing) Then
                Me.loadInmatePicturesBySysidOperationCompleted = AddressOf Me.OnloadInmatePicturesBySysidOperationCompleted
            End If
            ' Returns at once; the pictures arrive through the handler below.
            Me.InvokeAsync("loadInmatePicturesBySysid", New Object() {String_1}, Me.loadInmatePicturesBySysidOperationCompleted, userState)
        End Sub
        
        Private Sub OnloadInmatePicturesBySysidOperationCompleted(ByVal arg As Object)
            ' Skips the event when it has no handler.
            If (Not (Me.loadInmatePicturesBySysidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises loadInmatePicturesBySysidCompleted with the base data.
                RaiseEvent loadInmatePicturesBySysidCompleted(Me, New loadInmatePicturesBySysidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One request object, sent under element LookupInmate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateByInmateIdentifier(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal LookupInmate As LookUpInmateByInmateIdentifierRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateByInmateIdentifierResponseReturn
            ' One slot holding the LookupInmate request object. Its members are written inside the
            ' LookupInmate element.
            Dim results() As Object = Me.Invoke("lookUpInmateByInmateIdentifier", New Object() {LookupInmate})
            ' Cast to lookUpInmateByInmateIdentifierResponseReturn.
            Return CType(results(0),lookUpInmateByInmateIdentifierResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateByInmateIdentifier(ByVal LookupInmate As LookUpInmateByInmateIdentifierRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("lookUpInmateByInmateIdentifier", New Object() {LookupInmate}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateByInmateIdentifier(ByVal asyncResult As System.IAsyncResult) As lookUpInmateByInmateIdentifierResponseReturn
            ' Surfaces the request's error at collection time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts slot 0 as the blocking form does.
            Return CType(results(0),lookUpInmateByInmateIdentifierResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateByInmateIdentifierAsync(ByVal LookupInmate As LookUpInmateByInmateIdentifierRequest)
            ' Passes Nothing as the user state.
            Me.lookUpInmateByInmateIdentifierAsync(LookupInmate, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateByInmateIdentifierAsync(ByVal LookupInmate As LookUpInmateByInmateIdentifierRequest, ByVal userState As Object)
            ' Binds the callback on first use.
            If (Me.lookUpInmateByInmateIdentifierOperationCompleted Is Nothing) Then
                Me.lookUpInmateByInmateIdentifierOperationCompleted = AddressOf Me.OnlookUpInmateByInmateIdentifierOperationCompleted
            End If
            ' Starts the lookup and returns immediately.
            Me.InvokeAsync("lookUpInmateByInmateIdentifier", New Object() {LookupInmate}, Me.lookUpInmateByInmateIdentifierOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateByInmateIdentifierOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.lookUpInmateByInmateIdentifierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data unchanged.
                RaiseEvent lookUpInmateByInmateIdentifierCompleted(Me, New lookUpInmateByInmateIdentifierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateByPin(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateByPinResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpInmateByPin", New Object() {String_1, String_2})
            ' Cast to the single-result PIN response type, which is distinct from
            ' lookUpAllInmatesByPin.
            Return CType(results(0),lookUpInmateByPinResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateByPin(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpInmateByPin", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateByPin(ByVal asyncResult As System.IAsyncResult) As lookUpInmateByPinResponseReturn
            ' Rethrows the request's error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),lookUpInmateByPinResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateByPinAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpInmateByPinAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateByPinAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.lookUpInmateByPinOperationCompleted Is Nothing) Then
                Me.lookUpInmateByPinOperationCompleted = AddressOf Me.OnlookUpInmateByPinOperationCompleted
            End If
            ' Returns before the lookup finishes.
            Me.InvokeAsync("lookUpInmateByPin", New Object() {String_1, String_2}, Me.lookUpInmateByPinOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateByPinOperationCompleted(ByVal arg As Object)
            ' Skips raising the event with no subscribers.
            If (Not (Me.lookUpInmateByPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lookUpInmateByPinCompleted with the raw results.
                RaiseEvent lookUpInmateByPinCompleted(Me, New lookUpInmateByPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same Specified rule applies: with Date_1Specified False, only String_2 is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getImagesAfterDate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Date_1 As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal Date_1Specified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getImagesAfterDateResponseReturn
            ' Three slots: date, flag and String_2. For example, a True flag with a Utc date sends
            ' the date text ending in Z, followed by String_2.
            Dim results() As Object = Me.Invoke("getImagesAfterDate", New Object() {Date_1, Date_1Specified, String_2})
            ' Cast to getImagesAfterDateResponseReturn.
            Return CType(results(0),getImagesAfterDateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the three values in the blocking call's order.
        ''' </summary>
        Public Function BegingetImagesAfterDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the flag's slot so the positions match the declared parameters.
            Return Me.BeginInvoke("getImagesAfterDate", New Object() {Date_1, Date_1Specified, String_2}, callback, asyncState)
        End Function
        
        Public Function EndgetImagesAfterDate(ByVal asyncResult As System.IAsyncResult) As getImagesAfterDateResponseReturn
            ' Needs the IAsyncResult from BegingetImagesAfterDate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),getImagesAfterDateResponseReturn)
        End Function
        
        Public Overloads Sub getImagesAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String)
            ' Forwards the three values with a Nothing user state.
            Me.getImagesAfterDateAsync(Date_1, Date_1Specified, String_2, Nothing)
        End Sub
        
        Public Overloads Sub getImagesAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal userState As Object)
            ' Binds the callback on the first async call.
            If (Me.getImagesAfterDateOperationCompleted Is Nothing) Then
                Me.getImagesAfterDateOperationCompleted = AddressOf Me.OngetImagesAfterDateOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("getImagesAfterDate", New Object() {Date_1, Date_1Specified, String_2}, Me.getImagesAfterDateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetImagesAfterDateOperationCompleted(ByVal arg As Object)
            ' Skips the event when it has no handler.
            If (Not (Me.getImagesAfterDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to getImagesAfterDateCompleted.
                RaiseEvent getImagesAfterDateCompleted(Me, New getImagesAfterDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string, sent as element String_1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateBySysID(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateBySysIDResponseReturn
            ' One slot holding String_1, sent under the SysID-spelled operation.
            Dim results() As Object = Me.Invoke("lookUpInmateBySysID", New Object() {String_1})
            ' Cast to lookUpInmateBySysIDResponseReturn.
            Return CType(results(0),lookUpInmateBySysIDResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with String_1, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateBySysID(ByVal String_1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation string keeps the upper-case SysID spelling.
            Return Me.BeginInvoke("lookUpInmateBySysID", New Object() {String_1}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateBySysID(ByVal asyncResult As System.IAsyncResult) As lookUpInmateBySysIDResponseReturn
            ' Collects the finished request and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),lookUpInmateBySysIDResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateBySysIDAsync(ByVal String_1 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpInmateBySysIDAsync(String_1, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateBySysIDAsync(ByVal String_1 As String, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.lookUpInmateBySysIDOperationCompleted Is Nothing) Then
                Me.lookUpInmateBySysIDOperationCompleted = AddressOf Me.OnlookUpInmateBySysIDOperationCompleted
            End If
            ' Returns immediately.
            Me.InvokeAsync("lookUpInmateBySysID", New Object() {String_1}, Me.lookUpInmateBySysIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateBySysIDOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nothing is subscribed.
            If (Not (Me.lookUpInmateBySysIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lookUpInmateBySysIDCompleted with the base data.
                RaiseEvent lookUpInmateBySysIDCompleted(Me, New lookUpInmateBySysIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One request object, sent under element arg0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addInmate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As AddInmateRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> addInmateResponseReturn
            ' One slot holding the AddInmateRequest, serialized under the element arg0.
            Dim results() As Object = Me.Invoke("addInmate", New Object() {arg0})
            ' Cast to addInmateResponseReturn.
            Return CType(results(0),addInmateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BeginaddInmate(ByVal arg0 As AddInmateRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("addInmate", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndaddInmate(ByVal asyncResult As System.IAsyncResult) As addInmateResponseReturn
            ' Surfaces any failure of the add at collection time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 cast, as in the blocking form.
            Return CType(results(0),addInmateResponseReturn)
        End Function
        
        Public Overloads Sub addInmateAsync(ByVal arg0 As AddInmateRequest)
            ' Passes Nothing as the user state.
            Me.addInmateAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub addInmateAsync(ByVal arg0 As AddInmateRequest, ByVal userState As Object)
            ' Binds the callback once per instance.
            If (Me.addInmateOperationCompleted Is Nothing) Then
                Me.addInmateOperationCompleted = AddressOf Me.OnaddInmateOperationCompleted
            End If
            ' Starts the add and returns before the service replies.
            Me.InvokeAsync("addInmate", New Object() {arg0}, Me.addInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddInmateOperationCompleted(ByVal arg As Object)
            ' With no handler attached, an add that failed asynchronously goes unreported.
            If (Not (Me.addInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to addInmateCompleted.
                RaiseEvent addInmateCompleted(Me, New addInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateBySID(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateBySIDResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpInmateBySID", New Object() {String_1, String_2})
            ' Cast to lookUpInmateBySIDResponseReturn.
            Return CType(results(0),lookUpInmateBySIDResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateBySID(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpInmateBySID", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateBySID(ByVal asyncResult As System.IAsyncResult) As lookUpInmateBySIDResponseReturn
            ' Rethrows the request's error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),lookUpInmateBySIDResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateBySIDAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpInmateBySIDAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateBySIDAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Creates the callback on the first async call.
            If (Me.lookUpInmateBySIDOperationCompleted Is Nothing) Then
                Me.lookUpInmateBySIDOperationCompleted = AddressOf Me.OnlookUpInmateBySIDOperationCompleted
            End If
            ' Returns at once.
            Me.InvokeAsync("lookUpInmateBySID", New Object() {String_1, String_2}, Me.lookUpInmateBySIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateBySIDOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no subscribers.
            If (Not (Me.lookUpInmateBySIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lookUpInmateBySIDCompleted with the raw results.
                RaiseEvent lookUpInmateBySIDCompleted(Me, New lookUpInmateBySIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same Specified rule applies; the third element is String_2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBookingsAfterDate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Date_1 As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal Date_1Specified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getBookingsAfterDateResponseReturn
            ' Three slots: date, flag and String_2, in the same layout as getReleasesAfterDate.
            Dim results() As Object = Me.Invoke("getBookingsAfterDate", New Object() {Date_1, Date_1Specified, String_2})
            ' Cast to getBookingsAfterDateResponseReturn.
            Return CType(results(0),getBookingsAfterDateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the three values, the callback and the state.
        ''' </summary>
        Public Function BegingetBookingsAfterDate(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The flag's slot is kept so that String_2 stays third.
            Return Me.BeginInvoke("getBookingsAfterDate", New Object() {Date_1, Date_1Specified, String_2}, callback, asyncState)
        End Function
        
        Public Function EndgetBookingsAfterDate(ByVal asyncResult As System.IAsyncResult) As getBookingsAfterDateResponseReturn
            ' Needs the IAsyncResult from BegingetBookingsAfterDate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),getBookingsAfterDateResponseReturn)
        End Function
        
        Public Overloads Sub getBookingsAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String)
            ' Forwards the three values with a Nothing user state.
            Me.getBookingsAfterDateAsync(Date_1, Date_1Specified, String_2, Nothing)
        End Sub
        
        Public Overloads Sub getBookingsAfterDateAsync(ByVal Date_1 As Date, ByVal Date_1Specified As Boolean, ByVal String_2 As String, ByVal userState As Object)
            ' Binds the callback on first use.
            If (Me.getBookingsAfterDateOperationCompleted Is Nothing) Then
                Me.getBookingsAfterDateOperationCompleted = AddressOf Me.OngetBookingsAfterDateOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("getBookingsAfterDate", New Object() {Date_1, Date_1Specified, String_2}, Me.getBookingsAfterDateOperationCompleted, userState)
        End Sub
        
        Private Sub OngetBookingsAfterDateOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.getBookingsAfterDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to getBookingsAfterDateCompleted.
                RaiseEvent getBookingsAfterDateCompleted(Me, New getBookingsAfterDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One request object, sent under element arg0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getActiveBookingRecords(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As GetActiveBookingRecordsRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getActiveBookingRecordsResponseReturn
            ' One slot holding the GetActiveBookingRecordsRequest, serialized under arg0.
            Dim results() As Object = Me.Invoke("getActiveBookingRecords", New Object() {arg0})
            ' Cast to getActiveBookingRecordsResponseReturn.
            Return CType(results(0),getActiveBookingRecordsResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BegingetActiveBookingRecords(ByVal arg0 As GetActiveBookingRecordsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("getActiveBookingRecords", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetActiveBookingRecords(ByVal asyncResult As System.IAsyncResult) As getActiveBookingRecordsResponseReturn
            ' Collects the finished request and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),getActiveBookingRecordsResponseReturn)
        End Function
        
        Public Overloads Sub getActiveBookingRecordsAsync(ByVal arg0 As GetActiveBookingRecordsRequest)
            ' Passes Nothing as the user state.
            Me.getActiveBookingRecordsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub getActiveBookingRecordsAsync(ByVal arg0 As GetActiveBookingRecordsRequest, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.getActiveBookingRecordsOperationCompleted Is Nothing) Then
                Me.getActiveBookingRecordsOperationCompleted = AddressOf Me.OngetActiveBookingRecordsOperationCompleted
            End If
            ' Starts the request without waiting.
            Me.InvokeAsync("getActiveBookingRecords", New Object() {arg0}, Me.getActiveBookingRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetActiveBookingRecordsOperationCompleted(ByVal arg As Object)
            ' Skips the event when it has no handler.
            If (Not (Me.getActiveBookingRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getActiveBookingRecordsCompleted with the base data.
                RaiseEvent getActiveBookingRecordsCompleted(Me, New getActiveBookingRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpAllInmatesByPin(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpAllInmatesByPinResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpAllInmatesByPin", New Object() {String_1, String_2})
            ' Cast to the all-inmates PIN response type.
            Return CType(results(0),lookUpAllInmatesByPinResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpAllInmatesByPin(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpAllInmatesByPin", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpAllInmatesByPin(ByVal asyncResult As System.IAsyncResult) As lookUpAllInmatesByPinResponseReturn
            ' Rethrows the request's error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),lookUpAllInmatesByPinResponseReturn)
        End Function
        
        Public Overloads Sub lookUpAllInmatesByPinAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpAllInmatesByPinAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpAllInmatesByPinAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Binds the callback on the first async call.
            If (Me.lookUpAllInmatesByPinOperationCompleted Is Nothing) Then
                Me.lookUpAllInmatesByPinOperationCompleted = AddressOf Me.OnlookUpAllInmatesByPinOperationCompleted
            End If
            ' Returns before the lookup finishes.
            Me.InvokeAsync("lookUpAllInmatesByPin", New Object() {String_1, String_2}, Me.lookUpAllInmatesByPinOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpAllInmatesByPinOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nothing is subscribed.
            If (Not (Me.lookUpAllInmatesByPinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to lookUpAllInmatesByPinCompleted.
                RaiseEvent lookUpAllInmatesByPinCompleted(Me, New lookUpAllInmatesByPinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a GetBookingsAfterDateRequest even though the operation is named getBookings; the
        ''' object is sent under element arg0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBookings(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As GetBookingsAfterDateRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getBookingsResponseReturn
            ' One slot holding the GetBookingsAfterDateRequest. The operation string, not the
            ' request type, decides which call the service receives.
            Dim results() As Object = Me.Invoke("getBookings", New Object() {arg0})
            ' Cast to getBookingsResponseReturn, which differs from the getBookingsAfterDate
            ' response type.
            Return CType(results(0),getBookingsResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BegingetBookings(ByVal arg0 As GetBookingsAfterDateRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("getBookings", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetBookings(ByVal asyncResult As System.IAsyncResult) As getBookingsResponseReturn
            ' Surfaces any failure at collection time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),getBookingsResponseReturn)
        End Function
        
        Public Overloads Sub getBookingsAsync(ByVal arg0 As GetBookingsAfterDateRequest)
            ' Passes Nothing as the user state.
            Me.getBookingsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub getBookingsAsync(ByVal arg0 As GetBookingsAfterDateRequest, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.getBookingsOperationCompleted Is Nothing) Then
                Me.getBookingsOperationCompleted = AddressOf Me.OngetBookingsOperationCompleted
            End If
            ' Starts the request and returns at once.
            Me.InvokeAsync("getBookings", New Object() {arg0}, Me.getBookingsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetBookingsOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.getBookingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises getBookingsCompleted with the raw results.
                RaiseEvent getBookingsCompleted(Me, New getBookingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings. This class has no retry and no duplicate check. If a call fails after the
        ''' request has been sent, it cannot tell whether the service acted on it, so retrying may
        ''' repeat the booking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bookNewInmate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> bookNewInmateResponseReturn
            ' Two slots, String_1 then String_2. The call is sent once with no retry, so a
            ' WebException raised after sending leaves the booking state unknown.
            Dim results() As Object = Me.Invoke("bookNewInmate", New Object() {String_1, String_2})
            ' Cast to bookNewInmateResponseReturn; a reply with no return element gives Nothing.
            Return CType(results(0),bookNewInmateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginbookNewInmate(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("bookNewInmate", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndbookNewInmate(ByVal asyncResult As System.IAsyncResult) As bookNewInmateResponseReturn
            ' Any booking failure is thrown here, when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),bookNewInmateResponseReturn)
        End Function
        
        Public Overloads Sub bookNewInmateAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state. Cancelling such a call through
            ' CancelAsync needs a distinct state object instead.
            Me.bookNewInmateAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub bookNewInmateAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Binds the callback once per instance.
            If (Me.bookNewInmateOperationCompleted Is Nothing) Then
                Me.bookNewInmateOperationCompleted = AddressOf Me.OnbookNewInmateOperationCompleted
            End If
            ' Returns before the booking completes. Calling this again before the reply arrives
            ' sends a second, independent request.
            Me.InvokeAsync("bookNewInmate", New Object() {String_1, String_2}, Me.bookNewInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnbookNewInmateOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of the booking, including any error, is
            ' dropped.
            If (Not (Me.bookNewInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to bookNewInmateCompleted.
                RaiseEvent bookNewInmateCompleted(Me, New bookNewInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateByFBIID(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateByFBIIDResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpInmateByFBIID", New Object() {String_1, String_2})
            ' Cast to lookUpInmateByFBIIDResponseReturn.
            Return CType(results(0),lookUpInmateByFBIIDResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateByFBIID(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpInmateByFBIID", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateByFBIID(ByVal asyncResult As System.IAsyncResult) As lookUpInmateByFBIIDResponseReturn
            ' Rethrows the request's error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),lookUpInmateByFBIIDResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateByFBIIDAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpInmateByFBIIDAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateByFBIIDAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Creates the callback on the first async call.
            If (Me.lookUpInmateByFBIIDOperationCompleted Is Nothing) Then
                Me.lookUpInmateByFBIIDOperationCompleted = AddressOf Me.OnlookUpInmateByFBIIDOperationCompleted
            End If
            ' Returns at once.
            Me.InvokeAsync("lookUpInmateByFBIID", New Object() {String_1, String_2}, Me.lookUpInmateByFBIIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateByFBIIDOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no subscribers.
            If (Not (Me.lookUpInmateByFBIIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lookUpInmateByFBIIDCompleted with the base data.
                RaiseEvent lookUpInmateByFBIIDCompleted(Me, New lookUpInmateByFBIIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type name getImagesRequest starts with a lower-case letter; it is used as
        ''' written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getImages(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal arg0 As getImagesRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> getImagesResponseReturn
            ' One slot holding the getImagesRequest, serialized under arg0.
            Dim results() As Object = Me.Invoke("getImages", New Object() {arg0})
            ' Cast to getImagesResponseReturn.
            Return CType(results(0),getImagesResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BegingetImages(ByVal arg0 As getImagesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("getImages", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetImages(ByVal asyncResult As System.IAsyncResult) As getImagesResponseReturn
            ' Collects the finished request and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),getImagesResponseReturn)
        End Function
        
        Public Overloads Sub getImagesAsync(ByVal arg0 As getImagesRequest)
            ' Passes Nothing as the user state.
            Me.getImagesAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub getImagesAsync(ByVal arg0 As getImagesRequest, ByVal userState As Object)
            ' Binds the callback on first use.
            If (Me.getImagesOperationCompleted Is Nothing) Then
                Me.getImagesOperationCompleted = AddressOf Me.OngetImagesOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("getImages", New Object() {arg0}, Me.getImagesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetImagesOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.getImagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to getImagesCompleted.
                RaiseEvent getImagesCompleted(Me, New getImagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AddUpdateBookingRequest under element AddUpdateBooking. See addUpdateInmate2
        ''' for the other payload shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addUpdateInmate(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal AddUpdateBooking As AddUpdateBookingRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> addUpdateInmateResponseReturn
            ' One slot holding the AddUpdateBookingRequest. Its members are written inside the
            ' AddUpdateBooking element.
            Dim results() As Object = Me.Invoke("addUpdateInmate", New Object() {AddUpdateBooking})
            ' Cast to addUpdateInmateResponseReturn.
            Return CType(results(0),addUpdateInmateResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the request object, the callback and the state.
        ''' </summary>
        Public Function BeginaddUpdateInmate(ByVal AddUpdateBooking As AddUpdateBookingRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking call.
            Return Me.BeginInvoke("addUpdateInmate", New Object() {AddUpdateBooking}, callback, asyncState)
        End Function
        
        Public Function EndaddUpdateInmate(ByVal asyncResult As System.IAsyncResult) As addUpdateInmateResponseReturn
            ' Surfaces any failure of the update at collection time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),addUpdateInmateResponseReturn)
        End Function
        
        Public Overloads Sub addUpdateInmateAsync(ByVal AddUpdateBooking As AddUpdateBookingRequest)
            ' Passes Nothing as the user state.
            Me.addUpdateInmateAsync(AddUpdateBooking, Nothing)
        End Sub
        
        Public Overloads Sub addUpdateInmateAsync(ByVal AddUpdateBooking As AddUpdateBookingRequest, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.addUpdateInmateOperationCompleted Is Nothing) Then
                Me.addUpdateInmateOperationCompleted = AddressOf Me.OnaddUpdateInmateOperationCompleted
            End If
            ' Returns before the update completes.
            Me.InvokeAsync("addUpdateInmate", New Object() {AddUpdateBooking}, Me.addUpdateInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddUpdateInmateOperationCompleted(ByVal arg As Object)
            ' With no handler attached, an update that failed asynchronously goes unreported.
            If (Not (Me.addUpdateInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises addUpdateInmateCompleted with the raw results.
                RaiseEvent addUpdateInmateCompleted(Me, New addUpdateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with three string parameters, sent as String_1, String_2 and
        ''' String_3 in that order. The same retry caution as bookNewInmate applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bookNewInmateWithTranslation(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_3 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> bookNewInmateWithTranslationResponseReturn
            ' Three slots in order, String_1, String_2 and String_3. Leaving one out or swapping
            ' two shifts values into the wrong elements.
            Dim results() As Object = Me.Invoke("bookNewInmateWithTranslation", New Object() {String_1, String_2, String_3})
            ' Cast to bookNewInmateWithTranslationResponseReturn.
            Return CType(results(0),bookNewInmateWithTranslationResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the three strings, the callback and the state.
        ''' </summary>
        Public Function BeginbookNewInmateWithTranslation(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and three-slot array as the blocking form.
            Return Me.BeginInvoke("bookNewInmateWithTranslation", New Object() {String_1, String_2, String_3}, callback, asyncState)
        End Function
        
        Public Function EndbookNewInmateWithTranslation(ByVal asyncResult As System.IAsyncResult) As bookNewInmateWithTranslationResponseReturn
            ' Any booking failure is thrown here, when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same slot-0 cast as the blocking form.
            Return CType(results(0),bookNewInmateWithTranslationResponseReturn)
        End Function
        
        Public Overloads Sub bookNewInmateWithTranslationAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String)
            ' Forwards the three strings with a Nothing user state.
            Me.bookNewInmateWithTranslationAsync(String_1, String_2, String_3, Nothing)
        End Sub
        
        Public Overloads Sub bookNewInmateWithTranslationAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal String_3 As String, ByVal userState As Object)
            ' Binds the callback on the first async call.
            If (Me.bookNewInmateWithTranslationOperationCompleted Is Nothing) Then
                Me.bookNewInmateWithTranslationOperationCompleted = AddressOf Me.OnbookNewInmateWithTranslationOperationCompleted
            End If
            ' Returns at once. Calling again before the reply arrives sends a separate booking
            ' request.
            Me.InvokeAsync("bookNewInmateWithTranslation", New Object() {String_1, String_2, String_3}, Me.bookNewInmateWithTranslationOperationCompleted, userState)
        End Sub
        
        Private Sub OnbookNewInmateWithTranslationOperationCompleted(ByVal arg As Object)
            ' Skips the event when it has no handler.
            If (Not (Me.bookNewInmateWithTranslationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data to bookNewInmateWithTranslationCompleted.
                RaiseEvent bookNewInmateWithTranslationCompleted(Me, New bookNewInmateWithTranslationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings, sent as String_1 and String_2 in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", ResponseNamespace:="http://ejb.interfaceapi.oms.tnt.dsicdiiti.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lookUpInmateByCID(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_1 As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal String_2 As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> lookUpInmateByCIDResponseReturn
            ' Two slots in parameter order, String_1 then String_2.
            Dim results() As Object = Me.Invoke("lookUpInmateByCID", New Object() {String_1, String_2})
            ' Cast to lookUpInmateByCIDResponseReturn.
            Return CType(results(0),lookUpInmateByCIDResponseReturn)
        End Function
        
        ''' <summary>
        ''' Begin form with the two strings, the callback and the state.
        ''' </summary>
        Public Function BeginlookUpInmateByCID(ByVal String_1 As String, ByVal String_2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation string and array as the blocking form.
            Return Me.BeginInvoke("lookUpInmateByCID", New Object() {String_1, String_2}, callback, asyncState)
        End Function
        
        Public Function EndlookUpInmateByCID(ByVal asyncResult As System.IAsyncResult) As lookUpInmateByCIDResponseReturn
            ' Rethrows the request's error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same cast as the blocking form.
            Return CType(results(0),lookUpInmateByCIDResponseReturn)
        End Function
        
        Public Overloads Sub lookUpInmateByCIDAsync(ByVal String_1 As String, ByVal String_2 As String)
            ' Convenience overload with a Nothing user state.
            Me.lookUpInmateByCIDAsync(String_1, String_2, Nothing)
        End Sub
        
        Public Overloads Sub lookUpInmateByCIDAsync(ByVal String_1 As String, ByVal String_2 As String, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.lookUpInmateByCIDOperationCompleted Is Nothing) Then
                Me.lookUpInmateByCIDOperationCompleted = AddressOf Me.OnlookUpInmateByCIDOperationCompleted
            End If
            ' Starts the lookup and returns immediately.
            Me.InvokeAsync("lookUpInmateByCID", New Object() {String_1, String_2}, Me.lookUpInmateByCIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnlookUpInmateByCIDOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nothing is subscribed.
            If (Not (Me.lookUpInmateByCIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lookUpInmateByCIDCompleted with the base data.
                RaiseEvent lookUpInmateByCIDCompleted(Me, New lookUpInmateByCIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base method is protected; this makes it public. It needs the same userState given to
        ''' an ...Async call. Requests started through a Begin method or the blocking form are not
        ''' reached by it.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards the token unchanged. The cancelled call still completes through its
            ' operation's handler, and that handler's event reports the cancellation.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rule. Only the host name
        ''' and port are examined; scheme and path are ignored.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any parse, so a missing address does not throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An empty or missing address counts as not local. In the Url setter, a missing
                ' new address therefore meets the not-local condition of the rule.
                Return false
            End If
            ' Needs an absolute address. A relative or malformed string throws UriFormatException,
            ' which reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default when no port is written, so localhost without
            ' a port (80 for http, 443 for https) is not local. Examples: localhost:8080 gives
            ' True, LOCALHOST:1024 gives True because case is ignored, and localhost:1023 gives
            ' False. A numeric loopback address gives False because only the name localhost is
            ' matched.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions must hold. For example, localhost on port 8080 returns True
                ' here, which lets the constructor switch default credentials on.
                Return true
            End If
            ' Every other address lands here. For example, a named remote host on port 8080
            ' returns False because its host name is not localhost.
            Return false
        End Function
    End Class
    
End Namespace
