' Client-side SOAP proxy for a kiosk control service, covering enabling and disabling the kiosk,
' checking whether it is running, checking for bill and coin acceptors, checking for new credit,
' and reading the service name. Each operation has a blocking method and an asynchronous form. The
' blocking method calls Invoke and casts the first element of the reply. The asynchronous form
' creates its completion callback once, calls InvokeAsync, and on completion turns
' InvokeCompletedEventArgs into a typed event argument and raises the matching event. The shadowed
' Url and UseDefaultCredentials properties share one flag, which decides whether moving off a
' local endpoint clears default credentials.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' Inherits SoapHttpClientProtocol, so all transport, serialization and async dispatch are done by
''' the base class. The binding attribute ties every operation below to the named binding, and
''' DebuggerStepThrough makes the debugger step over these members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ICommunication", [Namespace]:="http://tempuri.org/")>  _
Public Class Communication
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Cached completion callbacks, one per operation. Each stays Nothing until the first
    ''' asynchronous call of that operation creates it, and later calls reuse the same delegate.
    ''' </summary>
    Private EnableKioskOperationCompleted As System.Threading.SendOrPostCallback

    Private DisableKioskOperationCompleted As System.Threading.SendOrPostCallback

    Private KioskRunningOperationCompleted As System.Threading.SendOrPostCallback

    Private FoundBillAcceptorOperationCompleted As System.Threading.SendOrPostCallback

    Private FoundCoinAcceptorOperationCompleted As System.Threading.SendOrPostCallback

    Private IsNewCreditOperationCompleted As System.Threading.SendOrPostCallback

    Private KioskServiceNameOperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' Becomes True once a caller assigns UseDefaultCredentials through this class. From then on,
    ''' changing Url never clears that setting.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    ''' <summary>
    ''' Points the proxy at the kiosk service on the local machine, using the port from the shared
    ''' site options.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' The port value is concatenated as text, so a KioskPort of 9000 gives the local host on
        ' port 9000 with the path /BookingKiosk.
        Dim temp_url As String = ("http://localhost:" _
                    & (libBookingKiosk.GlobalSettings.SiteOptions.KioskPort & "/BookingKiosk"))
        If (Not (temp_url) Is Nothing) Then
            ' Assigning through Me.Url runs the shadowed setter. At this point the base Url is
            ' still unset, so the local-endpoint test returns False and credentials stay as they
            ' are.
            Me.Url = temp_url
        Else
            Me.Url = "http://localhost:8080/BookingKiosk"
        End If
    End Sub

    ''' <summary>
    ''' Shadows the base Url so that changing the endpoint can also adjust the credentials before
    ''' the base property stores the new address.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are cleared only when all three conditions hold. For example,
            ' moving from the local host on port 8080 to a remote host on port 80, with no
            ' explicit credential choice, sets UseDefaultCredentials to False.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes MyBase directly so the explicit-choice flag stays False; going through
                ' the shadowed property would set it.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base property so that any assignment is recorded as an explicit choice and the
    ''' Url setter respects it afterward.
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

    ''' <summary>
    ''' Raised from the completion callbacks on the thread the base class posts to. The argument
    ''' type carries a Result property only for operations that return a value.
    ''' </summary>
    Public Event EnableKioskCompleted As EnableKioskCompletedEventHandler

    Public Event DisableKioskCompleted As DisableKioskCompletedEventHandler

    Public Event KioskRunningCompleted As KioskRunningCompletedEventHandler

    Public Event FoundBillAcceptorCompleted As FoundBillAcceptorCompletedEventHandler

    Public Event FoundCoinAcceptorCompleted As FoundCoinAcceptorCompletedEventHandler

    Public Event IsNewCreditCompleted As IsNewCreditCompletedEventHandler

    Public Event KioskServiceNameCompleted As KioskServiceNameCompletedEventHandler

    ''' <summary>
    ''' Document/literal wrapped call. The SOAPAction and the request and response namespaces must
    ''' match the service contract, or the server will not route the message.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/EnableKiosk", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub EnableKiosk(ByVal EntityID As String, ByVal EntityName As String)
        ' The argument array order must match the parameter order in the contract, because the
        ' base class serializes them by position. EnableKiosk returns nothing, so the reply is
        ' discarded.
        Me.Invoke("EnableKiosk", New Object() {EntityID, EntityName})
    End Sub

    Public Overloads Sub EnableKioskAsync(ByVal EntityID As String, ByVal EntityName As String)
        Me.EnableKioskAsync(EntityID, EntityName, Nothing)
    End Sub

    ''' <summary>
    ''' userState identifies this call to the completion event and to CancelAsync. Passing Nothing,
    ''' as the shorter overload does, leaves the call without a state to cancel by.
    ''' </summary>
    Public Overloads Sub EnableKioskAsync(ByVal EntityID As String, ByVal EntityName As String, ByVal userState As Object)
        If (Me.EnableKioskOperationCompleted Is Nothing) Then
            Me.EnableKioskOperationCompleted = AddressOf Me.OnEnableKioskOperationCompleted
        End If
        Me.InvokeAsync("EnableKiosk", New Object() {EntityID, EntityName}, Me.EnableKioskOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Invoked by the base class when the call finishes. EnableKioskCompletedEvent is the implicit
    ''' backing field of the event, so when there are no subscribers the completion is dropped
    ''' without building arguments.
    ''' </summary>
    Private Sub OnEnableKioskOperationCompleted(ByVal arg As Object)
        If (Not (Me.EnableKioskCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No reply value exists, so the plain AsyncCompletedEventArgs carries only the error,
            ' the cancellation flag and the caller's state.
            RaiseEvent EnableKioskCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/DisableKiosk", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DisableKiosk()
        ' New Object(-1) {} is a zero-length array, the required argument list for an operation
        ' with no parameters.
        Me.Invoke("DisableKiosk", New Object(-1) {})
    End Sub

    Public Overloads Sub DisableKioskAsync()
        Me.DisableKioskAsync(Nothing)
    End Sub

    Public Overloads Sub DisableKioskAsync(ByVal userState As Object)
        If (Me.DisableKioskOperationCompleted Is Nothing) Then
            Me.DisableKioskOperationCompleted = AddressOf Me.OnDisableKioskOperationCompleted
        End If
        ' Follows the same lazy-callback pattern as EnableKioskAsync, with an empty argument list.
        Me.InvokeAsync("DisableKiosk", New Object(-1) {}, Me.DisableKioskOperationCompleted, userState)
    End Sub

    Private Sub OnDisableKioskOperationCompleted(ByVal arg As Object)
        If (Not (Me.DisableKioskCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' DisableKiosk has no reply value either, so subscribers get only the error,
            ' cancellation and state information.
            RaiseEvent DisableKioskCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/KioskRunning", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function KioskRunning() As Boolean
        ' The base class returns the reply's out values in order, so element 0 holds the single
        ' Boolean the operation returns.
        Dim results() As Object = Me.Invoke("KioskRunning", New Object(-1) {})
        ' CType throws if element 0 cannot be converted to Boolean.
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub KioskRunningAsync()
        Me.KioskRunningAsync(Nothing)
    End Sub

    Public Overloads Sub KioskRunningAsync(ByVal userState As Object)
        If (Me.KioskRunningOperationCompleted Is Nothing) Then
            Me.KioskRunningOperationCompleted = AddressOf Me.OnKioskRunningOperationCompleted
        End If
        Me.InvokeAsync("KioskRunning", New Object(-1) {}, Me.KioskRunningOperationCompleted, userState)
    End Sub

    Private Sub OnKioskRunningOperationCompleted(ByVal arg As Object)
        If (Not (Me.KioskRunningCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw results array is passed along unconverted. Unpacking and error checking
            ' happen later, when a subscriber reads Result.
            RaiseEvent KioskRunningCompleted(Me, New KioskRunningCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/FoundBillAcceptor", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FoundBillAcceptor() As Boolean
        ' Same shape as KioskRunning: an empty request and a Boolean in element 0 of the reply.
        Dim results() As Object = Me.Invoke("FoundBillAcceptor", New Object(-1) {})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub FoundBillAcceptorAsync()
        Me.FoundBillAcceptorAsync(Nothing)
    End Sub

    Public Overloads Sub FoundBillAcceptorAsync(ByVal userState As Object)
        If (Me.FoundBillAcceptorOperationCompleted Is Nothing) Then
            Me.FoundBillAcceptorOperationCompleted = AddressOf Me.OnFoundBillAcceptorOperationCompleted
        End If
        Me.InvokeAsync("FoundBillAcceptor", New Object(-1) {}, Me.FoundBillAcceptorOperationCompleted, userState)
    End Sub

    Private Sub OnFoundBillAcceptorOperationCompleted(ByVal arg As Object)
        If (Not (Me.FoundBillAcceptorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers must read e.Result to get the Boolean. That read throws if the call
            ' failed or was cancelled.
            RaiseEvent FoundBillAcceptorCompleted(Me, New FoundBillAcceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/FoundCoinAcceptor", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FoundCoinAcceptor() As Boolean
        ' Same shape as FoundBillAcceptor; only the operation name and the SOAPAction differ.
        Dim results() As Object = Me.Invoke("FoundCoinAcceptor", New Object(-1) {})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub FoundCoinAcceptorAsync()
        Me.FoundCoinAcceptorAsync(Nothing)
    End Sub

    Public Overloads Sub FoundCoinAcceptorAsync(ByVal userState As Object)
        If (Me.FoundCoinAcceptorOperationCompleted Is Nothing) Then
            Me.FoundCoinAcceptorOperationCompleted = AddressOf Me.OnFoundCoinAcceptorOperationCompleted
        End If
        Me.InvokeAsync("FoundCoinAcceptor", New Object(-1) {}, Me.FoundCoinAcceptorOperationCompleted, userState)
    End Sub

    Private Sub OnFoundCoinAcceptorOperationCompleted(ByVal arg As Object)
        If (Not (Me.FoundCoinAcceptorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FoundCoinAcceptorCompleted(Me, New FoundCoinAcceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/IsNewCredit", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function IsNewCredit() As Boolean
        ' Returns the service's Boolean answer from element 0, after the blocking call completes.
        Dim results() As Object = Me.Invoke("IsNewCredit", New Object(-1) {})
        Return CType(results(0),Boolean)
    End Function

    Public Overloads Sub IsNewCreditAsync()
        Me.IsNewCreditAsync(Nothing)
    End Sub

    Public Overloads Sub IsNewCreditAsync(ByVal userState As Object)
        If (Me.IsNewCreditOperationCompleted Is Nothing) Then
            Me.IsNewCreditOperationCompleted = AddressOf Me.OnIsNewCreditOperationCompleted
        End If
        Me.InvokeAsync("IsNewCredit", New Object(-1) {}, Me.IsNewCreditOperationCompleted, userState)
    End Sub

    Private Sub OnIsNewCreditOperationCompleted(ByVal arg As Object)
        If (Not (Me.IsNewCreditCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' As with the other value-returning operations, the reply array travels inside
            ' IsNewCreditCompletedEventArgs until Result is read.
            RaiseEvent IsNewCreditCompleted(Me, New IsNewCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/KioskServiceName", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function KioskServiceName() As String
        ' The only operation that returns text; element 0 is cast to String.
        Dim results() As Object = Me.Invoke("KioskServiceName", New Object(-1) {})
        Return CType(results(0),String)
    End Function

    Public Overloads Sub KioskServiceNameAsync()
        Me.KioskServiceNameAsync(Nothing)
    End Sub

    Public Overloads Sub KioskServiceNameAsync(ByVal userState As Object)
        If (Me.KioskServiceNameOperationCompleted Is Nothing) Then
            Me.KioskServiceNameOperationCompleted = AddressOf Me.OnKioskServiceNameOperationCompleted
        End If
        Me.InvokeAsync("KioskServiceName", New Object(-1) {}, Me.KioskServiceNameOperationCompleted, userState)
    End Sub

    Private Sub OnKioskServiceNameOperationCompleted(ByVal arg As Object)
        If (Not (Me.KioskServiceNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers receive the service name through
            ' KioskServiceNameCompletedEventArgs.Result.
            RaiseEvent KioskServiceNameCompleted(Me, New KioskServiceNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Cancels the pending asynchronous call that was started with this same userState. The
    ''' completion event then reports Cancelled as True.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub

    ''' <summary>
    ''' Treats an endpoint as local only when its host is the local host name, compared
    ''' case-insensitively, and its port is 1024 or higher.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' New Uri throws on a string that is not a valid absolute URI, so a malformed Url fails
        ' here before the base property is assigned.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Examples: local host on port 8080 returns True; local host on port 80 returns False
        ' because the port is below 1024; any other host name returns False.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Completion data for KioskRunningAsync. It holds the raw reply array and unpacks it only on
''' demand.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class KioskRunningCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply values in contract order; element 0 is the operation's return value.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly, such as the proxy's completion callback, can create
    ''' instances.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so Result
            ' never returns a value from an unsuccessful call.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern as KioskRunningCompletedEventArgs, for FoundBillAcceptorAsync.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class FoundBillAcceptorCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws for a failed or cancelled call before element 0 is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, for FoundCoinAcceptorAsync.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class FoundCoinAcceptorCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws for a failed or cancelled call before element 0 is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, for IsNewCreditAsync.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IsNewCreditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws for a failed or cancelled call before the Boolean is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, for KioskServiceNameAsync, except that Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class KioskServiceNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            ' Throws for a failed or cancelled call before the name is read.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler types for the completion events. The two operations with no return value use the plain
''' AsyncCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub EnableKioskCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub DisableKioskCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' Handlers for value-returning operations take the matching typed argument class so that they can
''' read Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub KioskRunningCompletedEventHandler(ByVal sender As Object, ByVal e As KioskRunningCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub FoundBillAcceptorCompletedEventHandler(ByVal sender As Object, ByVal e As FoundBillAcceptorCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub FoundCoinAcceptorCompletedEventHandler(ByVal sender As Object, ByVal e As FoundCoinAcceptorCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub IsNewCreditCompletedEventHandler(ByVal sender As Object, ByVal e As IsNewCreditCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub KioskServiceNameCompletedEventHandler(ByVal sender As Object, ByVal e As KioskServiceNameCompletedEventArgs)
