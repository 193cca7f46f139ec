' Client-side SOAP proxy for one remote operation, GetAllInmates, which sends a fetch statement
' and a connection string and gets back an array of InmateEntity records. OISInmateService offers
' it three ways: a blocking call, a Begin/End pair, and an event-based GetAllInmatesAsync whose
' outcome comes back through OnGetAllInmatesOperationCompleted as a
' GetAllInmatesCompletedEventArgs. The class also shadows Url and UseDefaultCredentials so that a
' localhost endpoint on a high port runs with default credentials until the URL moves elsewhere or
' the credential setting is made explicitly. InmateEntity is the XML-serialized record shape
' returned by every path.
Option Strict On
Option Explicit On


Namespace BRANETIAWebReference
    
    ''' <summary>
    ''' WebServiceBinding ties the class to the OISInmateServiceSoap binding in the tempuri.org
    ''' namespace, the same namespace used for the SOAP action and the request and response elements
    ''' on GetAllInmates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="OISInmateServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class OISInmateService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback created by the first GetAllInmatesAsync call and reused by every later one.
        ''' </summary>
        Private GetAllInmatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was set through the shadowing property. While
        ''' False, the Url setter may switch default credentials off when the endpoint leaves
        ''' localhost; once True, the caller's choice is kept.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost:62627/OISInmateService.asmx"
            ' Example: the default URL has port 62627, which is at least 1024, and host localhost,
            ' so it takes the first branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter, which marks the setting
                ' explicit; the next line must follow it to reset the flag to False, or the Url
                ' setter would never switch default credentials off later.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other URL the flag is True, so the Url setter leaves
                ' UseDefaultCredentials alone from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides: the extra credential logic runs only when the object is
        ''' used through an OISInmateService reference, not through a base-class variable.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is updated after the check, because the check needs the old value.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writes to the base property and marks the choice explicit, which stops the Url
                ' setter from overriding it afterwards.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetAllInmatesCompleted As GetAllInmatesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllInmates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllInmates(ByVal FetchStatement As String, ByVal ConnectionString As String) As InmateEntity()
            ' Blocking call. Invoke serializes the two strings as the wrapped request body and
            ' returns the response parts as an Object array whose element 0 is the method's return
            ' value.
            Dim results() As Object = Me.Invoke("GetAllInmates", New Object() {FetchStatement, ConnectionString})
            Return CType(results(0),InmateEntity())
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllInmates(ByVal FetchStatement As String, ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the result is read by passing the returned
            ' IAsyncResult to EndGetAllInmates.
            Return Me.BeginInvoke("GetAllInmates", New Object() {FetchStatement, ConnectionString}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllInmates(ByVal asyncResult As System.IAsyncResult) As InmateEntity()
            ' EndInvoke waits for the request to finish and rethrows any failure from it; the cast
            ' then mirrors the synchronous path.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InmateEntity())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllInmatesAsync(ByVal FetchStatement As String, ByVal ConnectionString As String)
            ' Passes Nothing as userState, so completions from this overload carry no state to
            ' tell them apart.
            Me.GetAllInmatesAsync(FetchStatement, ConnectionString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllInmatesAsync(ByVal FetchStatement As String, ByVal ConnectionString As String, ByVal userState As Object)
            If (Me.GetAllInmatesOperationCompleted Is Nothing) Then
                Me.GetAllInmatesOperationCompleted = AddressOf Me.OnGetAllInmatesOperationCompleted
            End If
            ' InvokeAsync queues the request and later calls the stored callback with an
            ' InvokeCompletedEventArgs; userState travels through unchanged and is the key
            ' CancelAsync matches on.
            Me.InvokeAsync("GetAllInmates", New Object() {FetchStatement, ConnectionString}, Me.GetAllInmatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllInmatesOperationCompleted(ByVal arg As Object)
            ' GetAllInmatesCompletedEvent is the backing field VB generates for the event; with no
            ' handler attached, the outcome, errors included, is dropped.
            If (Not (Me.GetAllInmatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over uncast; the cast to InmateEntity() happens
                ' only when a handler reads Result.
                RaiseEvent GetAllInmatesCompleted(Me, New GetAllInmatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call started with the same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for an absolute URL whose host is localhost, compared case-insensitively, on
        ''' port 1024 or higher; Nothing returns False. A string that is not a valid absolute URI
        ''' makes the Uri constructor throw, and that exception reaches the caller of the Url setter
        ''' or the constructor.
        ''' </summary>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateEntity
        
        ''' <summary>
        ''' Each private field backs one public property; XmlSerializer reads and writes the public
        ''' properties as elements in the tempuri.org namespace, in declaration order.
        ''' </summary>
        Private oIDField As String
        
        Private bookingIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private suffixField As String
        
        ''' <summary>
        ''' Date is a value type, so a record without a birthdate element still deserializes,
        ''' holding Date's default value rather than Nothing.
        ''' </summary>
        Private birthdateField As Date
        
        Private genderField As String
        
        Private locationField As String
        
        Private raceField As String
        
        Private bookingDateField As Date
        
        Private sSNField As String
        
        ''' <summary>
        ''' Boolean, so a missing element reads as False.
        ''' </summary>
        Private admitFeeField As Boolean
        
        '''<remarks/>
        Public Property OID() As String
            Get
                Return Me.oIDField
            End Get
            Set
                Me.oIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BookingID() As String
            Get
                Return Me.bookingIDField
            End Get
            Set
                Me.bookingIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Birthdate() As Date
            Get
                Return Me.birthdateField
            End Get
            Set
                Me.birthdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Race() As String
            Get
                Return Me.raceField
            End Get
            Set
                Me.raceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BookingDate() As Date
            Get
                Return Me.bookingDateField
            End Get
            Set
                Me.bookingDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AdmitFee() As Boolean
            Get
                Return Me.admitFeeField
            End Get
            Set
                Me.admitFeeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllInmatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response parts from InvokeAsync; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, here the completion callback, creates these
        ''' arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InmateEntity()
            Get
                ' Throws if the call failed or was cancelled before any cast is tried, so a
                ' handler that wants no exception checks Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateEntity())
            End Get
        End Property
    End Class
    
End Namespace
