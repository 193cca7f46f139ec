' Client proxy for a SOAP web service with four operations: setting and clearing an override date,
' uploading a settlement, and asking whether a batch was imported. Each operation is offered three
' ways on top of the inherited SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End
' pair over BeginInvoke and EndInvoke, and an event-based Async overload that completes through a
' cached private callback which raises a public Completed event. Arguments are passed as an object
' array in the order the parameters are declared, and each result array's first element is cast to
' the declared return type. The proxy also records whether UseDefaultCredentials was set by the
' caller, so that moving Url off a localhost address can turn off credentials that were only
' enabled automatically. The remaining classes carry XML-serialized data or expose asynchronous
' results to event handlers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacilityAch
    
    ''' <summary>
    ''' The binding attribute's name and namespace must match the service description, because the
    ''' SOAP infrastructure uses them to build each request envelope.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FacilityAch1Soap", [Namespace]:="http://deposits.example/services/FacilityAch")>  _
    Public Class FacilityAch1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these four fields caches the delegate handed to InvokeAsync for one operation.
        ''' It starts as Nothing and is filled on the first Async call, so later calls reuse the
        ''' same delegate.
        ''' </summary>
        Private SetOverrideDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearOverrideDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadSettlementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BatchImportedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials through this class's property,
        ''' or when the constructor's URL is not local. The Url setter reads it so it only turns off
        ''' credentials that were enabled automatically for a localhost address.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor starts from a fixed default endpoint and decides whether default
        ''' credentials should be switched on automatically.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://test.deposits.example/services_test/facilityach.asmx"
            ' Default Windows credentials are enabled only for a localhost address on port 1024 or
            ' above, and are marked as not explicit so a later Url change can undo them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local default URL counts as explicitly configured, so a later Url change
                ' never resets credentials the caller may have set.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never set
                ' credentials, and the new URL is not local. For example, going from
                ' localhost:8080 to a remote host clears automatic credentials, but going from
                ' localhost:8080 to localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property directly, so the flag stays false and the
                    ' automatic state is kept.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment through this class is recorded as the
        ''' caller's own choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is set, the Url setter will no longer change credentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires on completion of the matching Async overload. It fires only if a
        ''' handler is attached when the operation finishes.
        ''' </summary>
        Public Event SetOverrideDateCompleted As SetOverrideDateCompletedEventHandler
        
        Public Event ClearOverrideDateCompleted As ClearOverrideDateCompletedEventHandler
        
        Public Event UploadSettlementCompleted As UploadSettlementCompletedEventHandler
        
        Public Event BatchImportedCompleted As BatchImportedCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/services/FacilityAch/SetOverrideDate", RequestNamespace:="http://deposits.example/services/FacilityAch", ResponseNamespace:="http://deposits.example/services/FacilityAch", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetOverrideDate(ByVal SecurityToken As String, ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents)
            ' Blocks until the response arrives. A SOAP fault or transport error surfaces as an
            ' exception from Invoke, and the returned array is ignored because the operation has
            ' no result.
            Me.Invoke("SetOverrideDate", New Object() {SecurityToken, OverrideDate, TokenCredentials})
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. The caller must pass the returned IAsyncResult to
        ''' EndSetOverrideDate to finish the call and observe any error.
        ''' </summary>
        Public Function BeginSetOverrideDate(ByVal SecurityToken As String, ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetOverrideDate", New Object() {SecurityToken, OverrideDate, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun by BeginSetOverrideDate, rethrowing any failure that occurred
        ''' while it ran.
        ''' </summary>
        Public Sub EndSetOverrideDate(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state. Pending calls started this
        ''' way share one key for CancelAsync.
        ''' </summary>
        Public Overloads Sub SetOverrideDateAsync(ByVal SecurityToken As String, ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents)
            Me.SetOverrideDateAsync(SecurityToken, OverrideDate, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub SetOverrideDateAsync(ByVal SecurityToken As String, ByVal OverrideDate As Date, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' Lazy initialization keeps one delegate instance per operation for the lifetime of
            ' the proxy.
            If (Me.SetOverrideDateOperationCompleted Is Nothing) Then
                Me.SetOverrideDateOperationCompleted = AddressOf Me.OnSetOverrideDateOperationCompleted
            End If
            ' Returns at once. The base class later calls the cached delegate with an
            ' InvokeCompletedEventArgs, which carries the error, the cancellation flag and the
            ' userState given here.
            Me.InvokeAsync("SetOverrideDate", New Object() {SecurityToken, OverrideDate, TokenCredentials}, Me.SetOverrideDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion argument into the public event arguments for
        ''' an operation that has no result.
        ''' </summary>
        Private Sub OnSetOverrideDateOperationCompleted(ByVal arg As Object)
            ' SetOverrideDateCompletedEvent is the hidden backing field Visual Basic creates for
            ' the event. Checking it skips building arguments when no handler is attached.
            If (Not (Me.SetOverrideDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. They reach handlers through the Error property of
                ' the event arguments.
                RaiseEvent SetOverrideDateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/services/FacilityAch/ClearOverrideDate", RequestNamespace:="http://deposits.example/services/FacilityAch", ResponseNamespace:="http://deposits.example/services/FacilityAch", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ClearOverrideDate(ByVal SecurityToken As String, ByVal TokenCredentials As AnswerComponents)
            ' Same blocking pattern as SetOverrideDate, with only the token and credentials sent.
            Me.Invoke("ClearOverrideDate", New Object() {SecurityToken, TokenCredentials})
        End Sub
        
        Public Function BeginClearOverrideDate(ByVal SecurityToken As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClearOverrideDate", New Object() {SecurityToken, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Sub EndClearOverrideDate(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ClearOverrideDateAsync(ByVal SecurityToken As String, ByVal TokenCredentials As AnswerComponents)
            Me.ClearOverrideDateAsync(SecurityToken, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub ClearOverrideDateAsync(ByVal SecurityToken As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.ClearOverrideDateOperationCompleted Is Nothing) Then
                Me.ClearOverrideDateOperationCompleted = AddressOf Me.OnClearOverrideDateOperationCompleted
            End If
            Me.InvokeAsync("ClearOverrideDate", New Object() {SecurityToken, TokenCredentials}, Me.ClearOverrideDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearOverrideDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearOverrideDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearOverrideDateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter names and order in this signature become the XML element names and their
        ''' order in the wrapped request, so renaming or reordering them changes the message sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/services/FacilityAch/UploadSettlement", RequestNamespace:="http://deposits.example/services/FacilityAch", ResponseNamespace:="http://deposits.example/services/FacilityAch", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadSettlement(ByVal SecurityToken As String, ByVal SourceAccount As String, ByVal SourceRouting As String, ByVal DestinationAccount As String, ByVal DestinationRouting As String, ByVal Amount As Integer, ByVal DatePosted As Date, ByVal Type As TransTypes, ByVal SettlementGuid As System.Guid, ByVal TransactionID As Integer, ByVal TokenCredentials As AnswerComponents) As UploadSettlementResponse
            ' The eleven values go into the array in exactly the order the parameters are
            ' declared, which must match the order in the service description.
            Dim results() As Object = Me.Invoke("UploadSettlement", New Object() {SecurityToken, SourceAccount, SourceRouting, DestinationAccount, DestinationRouting, Amount, DatePosted, Type, SettlementGuid, TransactionID, TokenCredentials})
            ' The first element of the result array holds the deserialized response object.
            Return CType(results(0),UploadSettlementResponse)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of UploadSettlement. The typed response is read back with
        ''' EndUploadSettlement.
        ''' </summary>
        Public Function BeginUploadSettlement(ByVal SecurityToken As String, ByVal SourceAccount As String, ByVal SourceRouting As String, ByVal DestinationAccount As String, ByVal DestinationRouting As String, ByVal Amount As Integer, ByVal DatePosted As Date, ByVal Type As TransTypes, ByVal SettlementGuid As System.Guid, ByVal TransactionID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadSettlement", New Object() {SecurityToken, SourceAccount, SourceRouting, DestinationAccount, DestinationRouting, Amount, DatePosted, Type, SettlementGuid, TransactionID, TokenCredentials}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls EndInvoke, which rethrows any failure, before the response is cast.
        ''' </summary>
        Public Function EndUploadSettlement(ByVal asyncResult As System.IAsyncResult) As UploadSettlementResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UploadSettlementResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state to the full overload.
        ''' </summary>
        Public Overloads Sub UploadSettlementAsync(ByVal SecurityToken As String, ByVal SourceAccount As String, ByVal SourceRouting As String, ByVal DestinationAccount As String, ByVal DestinationRouting As String, ByVal Amount As Integer, ByVal DatePosted As Date, ByVal Type As TransTypes, ByVal SettlementGuid As System.Guid, ByVal TransactionID As Integer, ByVal TokenCredentials As AnswerComponents)
            Me.UploadSettlementAsync(SecurityToken, SourceAccount, SourceRouting, DestinationAccount, DestinationRouting, Amount, DatePosted, Type, SettlementGuid, TransactionID, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must stay identical in order to the one used by the blocking and
        ''' Begin forms.
        ''' </summary>
        Public Overloads Sub UploadSettlementAsync(ByVal SecurityToken As String, ByVal SourceAccount As String, ByVal SourceRouting As String, ByVal DestinationAccount As String, ByVal DestinationRouting As String, ByVal Amount As Integer, ByVal DatePosted As Date, ByVal Type As TransTypes, ByVal SettlementGuid As System.Guid, ByVal TransactionID As Integer, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UploadSettlementOperationCompleted Is Nothing) Then
                Me.UploadSettlementOperationCompleted = AddressOf Me.OnUploadSettlementOperationCompleted
            End If
            Me.InvokeAsync("UploadSettlement", New Object() {SecurityToken, SourceAccount, SourceRouting, DestinationAccount, DestinationRouting, Amount, DatePosted, Type, SettlementGuid, TransactionID, TokenCredentials}, Me.UploadSettlementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the void operations, this passes the raw result array to
        ''' UploadSettlementCompletedEventArgs, which casts it only when Result is read.
        ''' </summary>
        Private Sub OnUploadSettlementOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadSettlementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadSettlementCompleted(Me, New UploadSettlementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the service's Boolean answer for the given batch identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://deposits.example/services/FacilityAch/BatchImported", RequestNamespace:="http://deposits.example/services/FacilityAch", ResponseNamespace:="http://deposits.example/services/FacilityAch", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchImported(ByVal SecurityToken As String, ByVal BatchGuid As System.Guid, ByVal TokenCredentials As AnswerComponents) As Boolean
            Dim results() As Object = Me.Invoke("BatchImported", New Object() {SecurityToken, BatchGuid, TokenCredentials})
            ' Casts the first element of the result array to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginBatchImported(ByVal SecurityToken As String, ByVal BatchGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of BatchImported. The Boolean is read with EndBatchImported.
            Return Me.BeginInvoke("BatchImported", New Object() {SecurityToken, BatchGuid, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndBatchImported(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state to the full overload.
        ''' </summary>
        Public Overloads Sub BatchImportedAsync(ByVal SecurityToken As String, ByVal BatchGuid As System.Guid, ByVal TokenCredentials As AnswerComponents)
            Me.BatchImportedAsync(SecurityToken, BatchGuid, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub BatchImportedAsync(ByVal SecurityToken As String, ByVal BatchGuid As System.Guid, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.BatchImportedOperationCompleted Is Nothing) Then
                Me.BatchImportedOperationCompleted = AddressOf Me.OnBatchImportedOperationCompleted
            End If
            Me.InvokeAsync("BatchImported", New Object() {SecurityToken, BatchGuid, TokenCredentials}, Me.BatchImportedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the result array in BatchImportedCompletedEventArgs so handlers read the Boolean
        ''' through Result.
        ''' </summary>
        Private Sub OnBatchImportedOperationCompleted(ByVal arg As Object)
            If (Not (Me.BatchImportedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BatchImportedCompleted(Me, New BatchImportedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call started with the same userState object. Its Completed
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for relative or malformed text, so a
            ' bad Url value fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port test comes first and the host test is short-circuited, so the string
            ' comparison runs only for high ports.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Serializable data object sent as the TokenCredentials argument of every operation.
    ''' XmlSerializer maps its public properties to elements in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/services/FacilityAch")>  _
    Public Class AnswerComponents
        
        ''' <summary>
        ''' Value stored for EncryptedAnswer and serialized as a string element.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' Value stored for EmailCode. As an Integer it defaults to 0 when not assigned, and 0 is
        ''' still serialized.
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
    
    ''' <summary>
    ''' Response object returned by UploadSettlement, holding a single Responses value read from the
    ''' reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/services/FacilityAch")>  _
    Public Class UploadSettlementResponse
        
        ''' <summary>
        ''' Value stored for Response. It holds the enum's default until deserialization sets it.
        ''' </summary>
        Private responseField As Responses
        
        Public Property Response() As Responses
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event arguments for UploadSettlementCompleted. They hold the raw result array together with
    ''' the base error, cancellation and user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadSettlementCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The result array passed in by OnUploadSettlementOperationCompleted. Only its first
        ''' element is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UploadSettlementResponse
            Get
                ' Throws if the call failed or was cancelled, so Result never returns a value from
                ' a failed call.
                Me.RaiseExceptionIfNecessary
                ' The first element is cast to the typed response, as in the blocking
                ' UploadSettlement.
                Return CType(Me.results(0),UploadSettlementResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event arguments for BatchImportedCompleted, with the same structure as the settlement
    ''' arguments but a Boolean result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BatchImportedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws on error or cancellation before the cast, so handlers must check Error or
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
