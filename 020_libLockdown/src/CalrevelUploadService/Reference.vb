' Sends one SOAP operation that uploads a batch of person records, each with optional key/value
' extras, to a remote repository, and returns a count plus an error code and text. The client
' reads its endpoint from application settings and offers three ways to make the same call: a
' blocking call, a Begin/End pair, and an event-based Async method whose completion is passed
' through a cached callback to a completed-event. Every request inherits a User with name and
' password, and every response inherits an error code. The Url and UseDefaultCredentials setters
' share a flag that decides whether leaving a localhost endpoint turns default credentials back
' off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CalrevelUploadService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Main", [Namespace]:="http://cws.dornenogroup.com/InmateRepositoryUploadService/V1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResponseBase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RequestBase))>  _
    Partial Public Class InmateRepositoryUploadService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on first use by UploadInmatesToRepositoryAsync and reused for every later async
        ''' call, so InvokeAsync always receives the same delegate instance.
        ''' </summary>
        Private UploadInmatesToRepositoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint; in that state the Url setter turns them off when the address moves to a
        ''' non-local host, so credentials enabled for local work do not follow requests elsewhere.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The settings value is assigned through the shadowed Url setter below, so its
            ' credential check runs here as well.
            Me.Url = Global.libLockdown.Settings.Default.libLockdown_CalrevelUploadService_InmateRepositoryUploadService
            ' A localhost endpoint on port 1024 or above gets default credentials switched on,
            ' with the flag left False to mark them as implicit. Example: localhost on port 8080
            ' gives UseDefaultCredentials True and the flag False, while any remote host sets the
            ' flag True and leaves credentials unchanged.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Setting the flag here disables the reset in the Url setter for the lifetime of
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that every assignment, including the constructor's, passes
        ''' through the credential check before the address changes.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, credentials were
                ' set implicitly, and the new address is not local. From localhost:8080 to a
                ' remote host, default credentials are turned off; from localhost:8080 to
                ' localhost:9000 they stay on. MyBase.Url is read here before the next line
                ' overwrites it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Assigned through MyBase, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, even one that repeats the
        ''' current value, marks the choice as explicit and stops the Url setter from overriding it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UploadInmatesToRepositoryCompleted As UploadInmatesToRepositoryCompletedEventHandler
        
        '''<remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cws.dornenogroup.com/InmateRepositoryUploadService/V1/IInmateRepositoryUploa"& _
            "dService/UploadInmatesToRepository", RequestNamespace:="http://cws.dornenogroup.com/InmateRepositoryUploadService/V1/", ResponseNamespace:="http://cws.dornenogroup.com/InmateRepositoryUploadService/V1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadInmatesToRepository(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As UploadInmatesRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> UploadInmatesResponse
            ' Invoke builds the request from the method name and its SoapDocumentMethod settings,
            ' sends it, and returns the deserialized return value as element 0. A SOAP fault or
            ' transport failure is raised as an exception from Invoke, not returned.
            Dim results() As Object = Me.Invoke("UploadInmatesToRepository", New Object() {request})
            Return CType(results(0),UploadInmatesResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginUploadInmatesToRepository(ByVal request As UploadInmatesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call and returns immediately; callback and asyncState are passed through
            ' unchanged, and the result must be collected with EndUploadInmatesToRepository.
            Return Me.BeginInvoke("UploadInmatesToRepository", New Object() {request}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUploadInmatesToRepository(ByVal asyncResult As System.IAsyncResult) As UploadInmatesResponse
            ' Blocks until the call started by BeginUploadInmatesToRepository finishes; a fault
            ' from that call is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadInmatesResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadInmatesToRepositoryAsync(ByVal request As UploadInmatesRequest)
            ' Passes Nothing as the user state, so the call cannot later be singled out through
            ' CancelAsync with a distinct state object.
            Me.UploadInmatesToRepositoryAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadInmatesToRepositoryAsync(ByVal request As UploadInmatesRequest, ByVal userState As Object)
            ' The callback is created once and cached. InvokeAsync later runs it to report
            ' completion, and it forwards the result to the completed-event.
            If (Me.UploadInmatesToRepositoryOperationCompleted Is Nothing) Then
                Me.UploadInmatesToRepositoryOperationCompleted = AddressOf Me.OnUploadInmatesToRepositoryOperationCompleted
            End If
            ' userState is the token CancelAsync uses to find this call and is returned to
            ' handlers in the event args.
            Me.InvokeAsync("UploadInmatesToRepository", New Object() {request}, Me.UploadInmatesToRepositoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadInmatesToRepositoryOperationCompleted(ByVal arg As Object)
            ' The implicit backing field of the event is Nothing when no handler is attached; the
            ' completion, including any error, then goes unobserved.
            If (Not (Me.UploadInmatesToRepositoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args without
                ' reading the result, so a failure is only thrown when a handler reads Result.
                RaiseEvent UploadInmatesToRepositoryCompleted(Me, New UploadInmatesToRepositoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base; userState must be the same object passed to
            ' UploadInmatesToRepositoryAsync for the pending call to be found.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class UploadInmatesRequest
        Inherits RequestBase
        
        ''' <summary>
        ''' Serialized as a nullable XML array, so Nothing is sent as a nil element and an empty
        ''' array as an empty element; the two are not the same on the wire.
        ''' </summary>
        Private inmatesField() As Inmate
        
        ''' <summary>
        ''' Typed as String, not Boolean, so whatever text is set is sent unchanged, and Nothing is
        ''' sent as nil.
        ''' </summary>
        Private isFullLoadField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Inmates() As Inmate()
            Get
                Return Me.inmatesField
            End Get
            Set
                Me.inmatesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsFullLoad() As String
            Get
                Return Me.isFullLoadField
            End Get
            Set
                Me.isFullLoadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class Inmate
        
        ''' <summary>
        ''' Optional per-record list of CustomInfo key/value pairs; Nothing is sent as a nil array
        ''' element.
        ''' </summary>
        Private additionalInfoField() As CustomInfo
        
        ''' <summary>
        ''' Every string member of this record is marked IsNullable, so Nothing is written as an
        ''' explicit nil element rather than being left out of the XML.
        ''' </summary>
        Private firstNameField As String
        
        Private genderField As String
        
        ''' <summary>
        ''' Sent as a string, so leading zeros and any formatting are preserved exactly as set.
        ''' </summary>
        Private inmateNumberField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Location1 through Location6 are six independent slots, each sent as its own element;
        ''' nothing here ties one slot to another.
        ''' </summary>
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        Private location5Field As String
        
        Private location6Field As String
        
        Private middleNameField As String
        
        ''' <summary>
        ''' Plain strings like the rest of the record; no value checks are made before sending.
        ''' </summary>
        Private securityLevelField As String
        
        Private statusField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property AdditionalInfo() As CustomInfo()
            Get
                Return Me.additionalInfoField
            End Get
            Set
                Me.additionalInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InmateNumber() As String
            Get
                Return Me.inmateNumberField
            End Get
            Set
                Me.inmateNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location5() As String
            Get
                Return Me.location5Field
            End Get
            Set
                Me.location5Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location6() As String
            Get
                Return Me.location6Field
            End Get
            Set
                Me.location6Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SecurityLevel() As String
            Get
                Return Me.securityLevelField
            End Get
            Set
                Me.securityLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class CustomInfo
        
        ''' <summary>
        ''' Duplicate keys are not checked, so the same key may appear more than once within one
        ''' AdditionalInfo array.
        ''' </summary>
        Private keyField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UploadInmatesResponse)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class ResponseBase
        
        ''' <summary>
        ''' ErrorCode is an Integer, so an absent element and an explicit 0 both read as 0; only
        ''' ErrorCodeSpecified tells them apart.
        ''' </summary>
        Private errorCodeField As Integer
        
        ''' <summary>
        ''' Follows the XmlSerializer Specified convention: when reading, it becomes True only if an
        ''' ErrorCode element was present; when writing, ErrorCode is emitted only while this is
        ''' True. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        Private errorCodeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nullable, so a nil element reads back as Nothing.
        ''' </summary>
        Private errorTextField As String
        
        '''<remarks/>
        Public Property ErrorCode() As Integer
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ErrorCodeSpecified() As Boolean
            Get
                Return Me.errorCodeFieldSpecified
            End Get
            Set
                Me.errorCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorText() As String
            Get
                Return Me.errorTextField
            End Get
            Set
                Me.errorTextField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class UploadInmatesResponse
        Inherits ResponseBase
        
        ''' <summary>
        ''' Has no Specified companion, so a response without a Count element leaves it at 0,
        ''' indistinguishable from an upload that reported zero.
        ''' </summary>
        Private countField As Integer
        
        '''<remarks/>
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class User
        
        ''' <summary>
        ''' Written into the request body as a plain string element with the user name.
        ''' </summary>
        Private passwordField As String
        
        Private userNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UploadInmatesRequest)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Dorneno.Integration.Inmate.ServiceContract.Uplo"& _
        "ad")>  _
    Partial Public Class RequestBase
        
        ''' <summary>
        ''' Every request derives from this type, so the User credentials travel inside each request
        ''' body. The XmlInclude attributes on this base type and on ResponseBase let the serializer
        ''' recognize the derived request and response types.
        ''' </summary>
        Private userField As User
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property User() As User
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UploadInmatesToRepositoryCompletedEventHandler(ByVal sender As Object, ByVal e As UploadInmatesToRepositoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadInmatesToRepositoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly constructs it; results is the array taken from
        ''' the base invoke arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UploadInmatesResponse
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping the error if it failed, so
                ' Result should only be read after checking Error and Cancelled.
                Me.RaiseExceptionIfNecessary
                ' The operation has a single return value, so the response is always element 0.
                Return CType(Me.results(0),UploadInmatesResponse)
            End Get
        End Property
    End Class
End Namespace
