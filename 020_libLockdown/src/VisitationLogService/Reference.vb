' Client-side proxy for a SOAP web service over HTTP, plus the XML-serialized data types its
' messages carry. Two visit queries, by facility and by user, are each offered in three calling
' styles: a blocking call, a Begin/End pair, and an event-based ...Async call whose completion is
' raised as an event. All three styles pass the same argument array to the SoapHttpClientProtocol
' base class, which serializes it, sends it and deserializes the reply into RemoteVisits arrays.
' The only state the proxy keeps per operation is a lazily created completion callback, shared by
' every ...Async call on one instance. Each Begin call must be matched by its End call, and
' completion events fire only for calls started through the ...Async methods.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VisitationLogService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="VisitationLogServiceSoap", [Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class VisitationLogService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field starts as Nothing and is filled on the first ...Async call
        ''' for its operation. It is then reused for every later call on this instance, so each
        ''' operation keeps one delegate rather than building a new one per request.
        ''' </summary>
        Private GetInmateVisitsByFacilityV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy pattern as the facility field, paired with
        ''' OnGetInmateVisitsByUserV2OperationCompleted.
        ''' </summary>
        Private GetInmateVisitsByUserV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion handler for the visitor-ID operation. arg is the InvokeCompletedEventArgs
        ''' that InvokeAsync hands back. In VB, the name ...CompletedEvent is the hidden delegate
        ''' field behind the event, so the Nothing test skips building event args when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetInmateVisitsByVisitorIDv2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateVisitsByVisitorIDv2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args
                ' unchanged, so a failed or cancelled call still raises the event with Error or
                ' Cancelled set.
                RaiseEvent GetInmateVisitsByVisitorIDv2Completed(Me, New GetInmateVisitsByVisitorIDv2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with Wrapped style means the six arguments are written as child elements of
        ''' one request element named after the operation, and the reply is unwrapped the same way.
        ''' The action and namespaces here must match the service's contract or the server will not
        ''' recognise the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/VisitationLogService/GetInmateVisitsByFacilityV2", RequestNamespace:="http://deposits.example/Services/VisitationLogService", ResponseNamespace:="http://deposits.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByFacilityV2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' Invoke finds this method's SOAP metadata by the name string, so the string must stay
            ' identical to the method name. Arguments go in the array in declaration order because
            ' they are serialized by position. A SOAP fault from the server is thrown here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByFacilityV2", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials})
            ' results(0) holds the deserialized return value. If the reply carries no array, CType
            ' of Nothing yields Nothing, so callers should test for Nothing as well as for a
            ' zero-length array.
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking and returns at once. callback runs when the
        ''' reply arrives, and asyncState is exposed as the AsyncState of the returned IAsyncResult,
        ''' which must later be passed to EndGetInmateVisitsByFacilityV2.
        ''' </summary>
        Public Function BeginGetInmateVisitsByFacilityV2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInmateVisitsByFacilityV2", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetInmateVisitsByFacilityV2(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' EndInvoke waits if the call has not finished yet, and it rethrows any exception the
            ' request raised. Errors from the Begin call therefore surface here, not in the
            ' callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the overload below, so the completion event reports
        ''' UserState as Nothing.
        ''' </summary>
        Public Overloads Sub GetInmateVisitsByFacilityV2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            Me.GetInmateVisitsByFacilityV2Async(SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetInmateVisitsByFacilityV2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate points at OnGetInmateVisitsByFacilityV2OperationCompleted, which turns
            ' the raw completion into the typed event.
            If (Me.GetInmateVisitsByFacilityV2OperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByFacilityV2OperationCompleted = AddressOf Me.OnGetInmateVisitsByFacilityV2OperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call ends, it posts the callback through
            ' the synchronization context current at this point, so in a UI application the
            ' completion event runs on the thread that started the call. A non-Nothing userState
            ' identifies this call for CancelAsync.
            Me.InvokeAsync("GetInmateVisitsByFacilityV2", New Object() {SecurityToken, FacilityCardCode, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByFacilityV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed facility request and raises GetInmateVisitsByFacilityV2Completed
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnGetInmateVisitsByFacilityV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateVisitsByFacilityV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along as they are, so handlers must check them
                ' before reading the result.
                RaiseEvent GetInmateVisitsByFacilityV2Completed(Me, New GetInmateVisitsByFacilityV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding rules as the facility operation; the request here carries seven child
        ''' elements instead of six.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/Services/VisitationLogService/GetInmateVisitsByUserV2", RequestNamespace:="http://deposits.example/Services/VisitationLogService", ResponseNamespace:="http://deposits.example/Services/VisitationLogService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateVisitsByUserV2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents) As RemoteVisits()
            ' UserID sits third, between FacilityCardCode and StartDate, matching the signature
            ' above; moving it in either place alone would send values under the wrong elements.
            Dim results() As Object = Me.Invoke("GetInmateVisitsByUserV2", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials})
            ' As with the facility query, a reply without an array gives Nothing rather than an
            ' empty array.
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the user query; the IAsyncResult it returns belongs with
        ''' EndGetInmateVisitsByUserV2.
        ''' </summary>
        Public Function BeginGetInmateVisitsByUserV2(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInmateVisitsByUserV2", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndGetInmateVisitsByUserV2(ByVal asyncResult As System.IAsyncResult) As RemoteVisits()
            ' Waits for completion if needed and rethrows any failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoteVisits())
        End Function
        
        ''' <summary>
        ''' No-state overload; the completion event will report UserState as Nothing.
        ''' </summary>
        Public Overloads Sub GetInmateVisitsByUserV2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents)
            Me.GetInmateVisitsByUserV2Async(SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub GetInmateVisitsByUserV2Async(ByVal SecurityToken As String, ByVal FacilityCardCode As String, ByVal UserID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The callback is built on the first user-query ...Async call only and reused
            ' afterwards.
            If (Me.GetInmateVisitsByUserV2OperationCompleted Is Nothing) Then
                Me.GetInmateVisitsByUserV2OperationCompleted = AddressOf Me.OnGetInmateVisitsByUserV2OperationCompleted
            End If
            ' Same argument order as the blocking call; completion is routed to
            ' OnGetInmateVisitsByUserV2OperationCompleted on the caller's synchronization context.
            Me.InvokeAsync("GetInmateVisitsByUserV2", New Object() {SecurityToken, FacilityCardCode, UserID, StartDate, EndDate, OnlyActive, TokenCredentials}, Me.GetInmateVisitsByUserV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion of a user query into GetInmateVisitsByUserV2Completed, skipping
        ''' the work when nobody is listening.
        ''' </summary>
        Private Sub OnGetInmateVisitsByUserV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateVisitsByUserV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failed and cancelled calls also reach handlers, with Error or Cancelled set
                ' instead of a usable result.
                RaiseEvent GetInmateVisitsByUserV2Completed(Me, New GetInmateVisitsByUserV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base CancelAsync under the same signature and simply forwards to it.
        ''' It cancels a pending ...Async call started with an equal userState, whose completion
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for the host name localhost, in any letter case, on a port of 1024 or
        ''' above; every other url gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance returns False before the Uri constructor is
            ' reached; Is compares references, not contents.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed url, and nothing here
            ' catches it, so the exception reaches the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class RemoteVisitor
        
        ''' <summary>
        ''' One visitor record in the service's XML namespace. XmlSerializer reads and writes it
        ''' through the public properties, each a plain get and set over its backing field with no
        ''' validation.
        ''' </summary>
        Private visitorIDField As Integer
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private surNameField As String
        
        Private representingField As String
        
        ''' <summary>
        ''' IsAttorney and BarNumber are stored independently, and nothing here keeps them
        ''' consistent with each other.
        ''' </summary>
        Private isAttorneyField As Boolean
        
        ''' <summary>
        ''' As an Integer, BarNumber reads 0 when never set rather than Nothing, and the serializer
        ''' still writes that 0.
        ''' </summary>
        Private barNumberField As Integer
        
        Private dLNumberField As String
        
        Private dLStateField As String
        
        ''' <summary>
        ''' Date fields that are never set hold Date.MinValue, 1 January 0001. XmlSerializer writes
        ''' that value too, so an unset date cannot be told apart from that date on the wire.
        ''' </summary>
        Private dLIssueDateField As Date
        
        Private dLExpireDateField As Date
        
        ''' <summary>
        ''' FacilityID and UserID default to 0 when the server omits them.
        ''' </summary>
        Private facilityIDField As Integer
        
        Private userIDField As Integer
        
        Private dateAddedField As Date
        
        Private dateUpdatedField As Date
        
        Public Property VisitorID() As Integer
            Get
                Return Me.visitorIDField
            End Get
            Set
                Me.visitorIDField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property SurName() As String
            Get
                Return Me.surNameField
            End Get
            Set
                Me.surNameField = value
            End Set
        End Property
        
        Public Property Representing() As String
            Get
                Return Me.representingField
            End Get
            Set
                Me.representingField = value
            End Set
        End Property
        
        Public Property IsAttorney() As Boolean
            Get
                Return Me.isAttorneyField
            End Get
            Set
                Me.isAttorneyField = value
            End Set
        End Property
        
        Public Property BarNumber() As Integer
            Get
                Return Me.barNumberField
            End Get
            Set
                Me.barNumberField = value
            End Set
        End Property
        
        Public Property DLNumber() As String
            Get
                Return Me.dLNumberField
            End Get
            Set
                Me.dLNumberField = value
            End Set
        End Property
        
        Public Property DLState() As String
            Get
                Return Me.dLStateField
            End Get
            Set
                Me.dLStateField = value
            End Set
        End Property
        
        Public Property DLIssueDate() As Date
            Get
                Return Me.dLIssueDateField
            End Get
            Set
                Me.dLIssueDateField = value
            End Set
        End Property
        
        Public Property DLExpireDate() As Date
            Get
                Return Me.dLExpireDateField
            End Get
            Set
                Me.dLExpireDateField = value
            End Set
        End Property
        
        Public Property FacilityID() As Integer
            Get
                Return Me.facilityIDField
            End Get
            Set
                Me.facilityIDField = value
            End Set
        End Property
        
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        Public Property DateAdded() As Date
            Get
                Return Me.dateAddedField
            End Get
            Set
                Me.dateAddedField = value
            End Set
        End Property
        
        Public Property DateUpdated() As Date
            Get
                Return Me.dateUpdatedField
            End Get
            Set
                Me.dateUpdatedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class RemoteEntityVisit
        
        ''' <summary>
        ''' Holds one entity-visit record pairing a VisitID with an EntityGUID, plus create and
        ''' update audit fields. Like the other message types, it is filled only by the serializer
        ''' or by callers through its properties.
        ''' </summary>
        Private entityVisitIDField As Integer
        
        Private visitIDField As Integer
        
        ''' <summary>
        ''' A Guid that is never set is Guid.Empty, not Nothing, because Guid is a value type.
        ''' </summary>
        Private entityGUIDField As System.Guid
        
        ''' <summary>
        ''' IsActive defaults to False; DeleteReason is a separate string with no rule linking it to
        ''' this flag.
        ''' </summary>
        Private isActiveField As Boolean
        
        Private dateCreatedField As Date
        
        ''' <summary>
        ''' UserCreated and UserUpdated are plain Integers that default to 0.
        ''' </summary>
        Private userCreatedField As Integer
        
        Private dateUpdatedField As Date
        
        Private userUpdatedField As Integer
        
        Private deleteReasonField As String
        
        Public Property EntityVisitID() As Integer
            Get
                Return Me.entityVisitIDField
            End Get
            Set
                Me.entityVisitIDField = value
            End Set
        End Property
        
        Public Property VisitID() As Integer
            Get
                Return Me.visitIDField
            End Get
            Set
                Me.visitIDField = value
            End Set
        End Property
        
        Public Property EntityGUID() As System.Guid
            Get
                Return Me.entityGUIDField
            End Get
            Set
                Me.entityGUIDField = value
            End Set
        End Property
        
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        Public Property DateCreated() As Date
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        Public Property UserCreated() As Integer
            Get
                Return Me.userCreatedField
            End Get
            Set
                Me.userCreatedField = value
            End Set
        End Property
        
        Public Property DateUpdated() As Date
            Get
                Return Me.dateUpdatedField
            End Get
            Set
                Me.dateUpdatedField = value
            End Set
        End Property
        
        Public Property UserUpdated() As Integer
            Get
                Return Me.userUpdatedField
            End Get
            Set
                Me.userUpdatedField = value
            End Set
        End Property
        
        Public Property DeleteReason() As String
            Get
                Return Me.deleteReasonField
            End Get
            Set
                Me.deleteReasonField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class RemoteInmateGUID
        
        ''' <summary>
        ''' Wraps a single Guid in its own XML type, so it travels as an element rather than a bare
        ''' value. When unset, it holds Guid.Empty.
        ''' </summary>
        Private inmateGUIDField As System.Guid
        
        Public Property InmateGUID() As System.Guid
            Get
                Return Me.inmateGUIDField
            End Get
            Set
                Me.inmateGUIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class RemoteVisits
        
        ''' <summary>
        ''' Element type of the arrays returned by both query methods, one instance per visit. Every
        ''' property is a direct get and set over its field.
        ''' </summary>
        Private visitIDField As Integer
        
        Private visitorIDField As Integer
        
        Private visitingField As String
        
        Private purposeField As String
        
        ''' <summary>
        ''' DateTimeVisited and the other Date fields below default to Date.MinValue when the reply
        ''' leaves them out.
        ''' </summary>
        Private dateTimeVisitedField As Date
        
        Private badgeNumberField As String
        
        Private facilityIDField As Integer
        
        Private userIDField As Integer
        
        Private dateUpdatedField As Date
        
        ''' <summary>
        ''' IsDeleted, DeleteReason, DeleteUserID and DeletionDate are independent fields; the class
        ''' does not require the others to be filled when IsDeleted is True.
        ''' </summary>
        Private isDeletedField As Boolean
        
        Private deleteReasonField As String
        
        Private deleteUserIDField As Integer
        
        Private deletionDateField As Date
        
        ''' <summary>
        ''' The RemoteVisitor... fields are separate copies stored on the visit itself; nothing here
        ''' keeps them in step with a RemoteVisitor object.
        ''' </summary>
        Private remoteVisitorNameField As String
        
        Private remoteVisitorDLNumberField As String
        
        Private remoteVisitorDLStateField As String
        
        ''' <summary>
        ''' SignOutTime stays Date.MinValue when no value was supplied; callers checking for a
        ''' sign-out need to compare against that value.
        ''' </summary>
        Private signOutTimeField As Date
        
        Private signOutUserIDField As Integer
        
        ''' <summary>
        ''' OverrideSignInUserId is an Integer and defaults to 0 when absent.
        ''' </summary>
        Private overrideSignInUserIdField As Integer
        
        Private signInTimeUpdatedField As Date
        
        Private signOutTimeUpdatedField As Date
        
        Private originalSignInDateField As Date
        
        Public Property VisitID() As Integer
            Get
                Return Me.visitIDField
            End Get
            Set
                Me.visitIDField = value
            End Set
        End Property
        
        Public Property VisitorID() As Integer
            Get
                Return Me.visitorIDField
            End Get
            Set
                Me.visitorIDField = value
            End Set
        End Property
        
        Public Property Visiting() As String
            Get
                Return Me.visitingField
            End Get
            Set
                Me.visitingField = value
            End Set
        End Property
        
        Public Property Purpose() As String
            Get
                Return Me.purposeField
            End Get
            Set
                Me.purposeField = value
            End Set
        End Property
        
        Public Property DateTimeVisited() As Date
            Get
                Return Me.dateTimeVisitedField
            End Get
            Set
                Me.dateTimeVisitedField = value
            End Set
        End Property
        
        Public Property BadgeNumber() As String
            Get
                Return Me.badgeNumberField
            End Get
            Set
                Me.badgeNumberField = value
            End Set
        End Property
        
        Public Property FacilityID() As Integer
            Get
                Return Me.facilityIDField
            End Get
            Set
                Me.facilityIDField = value
            End Set
        End Property
        
        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        Public Property DateUpdated() As Date
            Get
                Return Me.dateUpdatedField
            End Get
            Set
                Me.dateUpdatedField = value
            End Set
        End Property
        
        Public Property IsDeleted() As Boolean
            Get
                Return Me.isDeletedField
            End Get
            Set
                Me.isDeletedField = value
            End Set
        End Property
        
        Public Property DeleteReason() As String
            Get
                Return Me.deleteReasonField
            End Get
            Set
                Me.deleteReasonField = value
            End Set
        End Property
        
        Public Property DeleteUserID() As Integer
            Get
                Return Me.deleteUserIDField
            End Get
            Set
                Me.deleteUserIDField = value
            End Set
        End Property
        
        Public Property DeletionDate() As Date
            Get
                Return Me.deletionDateField
            End Get
            Set
                Me.deletionDateField = value
            End Set
        End Property
        
        Public Property RemoteVisitorName() As String
            Get
                Return Me.remoteVisitorNameField
            End Get
            Set
                Me.remoteVisitorNameField = value
            End Set
        End Property
        
        Public Property RemoteVisitorDLNumber() As String
            Get
                Return Me.remoteVisitorDLNumberField
            End Get
            Set
                Me.remoteVisitorDLNumberField = value
            End Set
        End Property
        
        Public Property RemoteVisitorDLState() As String
            Get
                Return Me.remoteVisitorDLStateField
            End Get
            Set
                Me.remoteVisitorDLStateField = value
            End Set
        End Property
        
        Public Property SignOutTime() As Date
            Get
                Return Me.signOutTimeField
            End Get
            Set
                Me.signOutTimeField = value
            End Set
        End Property
        
        Public Property SignOutUserID() As Integer
            Get
                Return Me.signOutUserIDField
            End Get
            Set
                Me.signOutUserIDField = value
            End Set
        End Property
        
        Public Property OverrideSignInUserId() As Integer
            Get
                Return Me.overrideSignInUserIdField
            End Get
            Set
                Me.overrideSignInUserIdField = value
            End Set
        End Property
        
        Public Property SignInTimeUpdated() As Date
            Get
                Return Me.signInTimeUpdatedField
            End Get
            Set
                Me.signInTimeUpdatedField = value
            End Set
        End Property
        
        Public Property SignOutTimeUpdated() As Date
            Get
                Return Me.signOutTimeUpdatedField
            End Get
            Set
                Me.signOutTimeUpdatedField = value
            End Set
        End Property
        
        Public Property OriginalSignInDate() As Date
            Get
                Return Me.originalSignInDateField
            End Get
            Set
                Me.originalSignInDateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class wsSaveRemoteTransactionResponse
        
        ''' <summary>
        ''' Pairs a ResultCodes value with a text message. An enum field that is never set holds
        ''' whichever member has the value 0.
        ''' </summary>
        Private resultCodeField As ResultCodes
        
        ''' <summary>
        ''' Message is Nothing when not supplied, and the serializer leaves a Nothing string out of
        ''' the XML.
        ''' </summary>
        Private messageField As String
        
        Public Property ResultCode() As ResultCodes
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/VisitationLogService")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' This is the type of the TokenCredentials argument in both query methods, serialized next
        ''' to SecurityToken. EncryptedAnswer is stored and sent exactly as the caller sets it; no
        ''' encryption happens in this class.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' EmailCode is an Integer, so it is sent as 0 when the caller never sets it.
        ''' </summary>
        Private emailCodeField As Integer
        
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
End Namespace
