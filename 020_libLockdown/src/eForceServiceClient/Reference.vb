' Client proxy for a SOAP service with two operations, GetInmateReport and GetMug, each reachable
' in three styles: a blocking call, a Begin/End pair, and an event-based Async method whose
' completion raises an event with a typed argument class. The constructor fixes a default endpoint
' and chooses whether default credentials are used, based on whether the URL is a localhost
' address on a high port. The shadowing Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag, so credentials that were switched on automatically are
' switched off again when the endpoint moves away from localhost, while a caller's own choice is
' kept.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace eForceServiceClient
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate created on the first async call and reused after that, so repeated
        ''' calls do not allocate new delegates.
        ''' </summary>
        Private GetInmateReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMugOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials were chosen by a caller or judged not automatic; the Url setter
        ''' only clears credentials when this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' With this default host, which is not localhost, IsLocalFileSystemWebService returns
            ' False, the Else branch runs, and the flag becomes True, so later Url changes leave
            ' credentials alone.
            Me.Url = "https://203.0.113.10:442/InmateList/InmateList.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True as a side effect,
                ' which is why the next line must come after it to mark the setting as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions are needed: the current URL is local, credentials were
                ' enabled automatically, and the new URL is not local. For example, moving from
                ' localhost on port 8080 to a remote host clears credentials, while moving between
                ' two local ports keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Uses MyBase so the explicit-setting flag stays False; the shadowed setter
                    ' would mark this automatic change as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check because the check must still read the old URL through
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any caller assignment, True or False, counts as explicit and stops the Url
                ' setter from overriding it later.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetInmateReportCompleted As GetInmateReportCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMugCompleted As GetMugCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateReport(ByVal passKey As String) As String
            ' Blocks until the SOAP reply arrives; the operation name and argument order must
            ' match the service, and results(0) holds the returned report text.
            Dim results() As Object = Me.Invoke("GetInmateReport", New Object() {passKey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateReport(ByVal passKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the returned IAsyncResult must later be
            ' passed to EndGetInmateReport.
            Return Me.BeginInvoke("GetInmateReport", New Object() {passKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateReport(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if needed and rethrows any failure of the call, so errors surface
            ' here instead of in BeginGetInmateReport.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateReportAsync(ByVal passKey As String)
            ' Passes Nothing as user state, so this call cannot later be singled out through
            ' CancelAsync with a specific state object.
            Me.GetInmateReportAsync(passKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateReportAsync(ByVal passKey As String, ByVal userState As Object)
            ' Sets up the completion delegate lazily, once per proxy instance.
            If (Me.GetInmateReportOperationCompleted Is Nothing) Then
                Me.GetInmateReportOperationCompleted = AddressOf Me.OnGetInmateReportOperationCompleted
            End If
            ' Returns at once; the completion callback later turns the raw result into a
            ' GetInmateReportCompleted event, and userState is the key that CancelAsync uses.
            Me.InvokeAsync("GetInmateReport", New Object() {passKey}, Me.GetInmateReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInmateReportOperationCompleted(ByVal arg As Object)
            ' GetInmateReportCompletedEvent is the hidden delegate behind the event; with no
            ' handlers attached, the completed result is simply dropped.
            If (Not (Me.GetInmateReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are not thrown here; they travel inside the argument
                ' object and surface only when a handler reads Result.
                RaiseEvent GetInmateReportCompleted(Me, New GetInmateReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMug", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMug(ByVal mug_id As Integer, ByVal passKey As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Arguments are boxed in parameter order, mug_id first, matching the order the service
            ' expects; the base64Binary reply is decoded into a byte array.
            Dim results() As Object = Me.Invoke("GetMug", New Object() {mug_id, passKey})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Function BeginGetMug(ByVal mug_id As Integer, ByVal passKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetMug; complete it with EndGetMug using the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetMug", New Object() {mug_id, passKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMug(ByVal asyncResult As System.IAsyncResult) As Byte()
            ' Waits for and unpacks the reply, rethrowing any failure of the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMugAsync(ByVal mug_id As Integer, ByVal passKey As String)
            ' Convenience overload that passes Nothing as user state.
            Me.GetMugAsync(mug_id, passKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMugAsync(ByVal mug_id As Integer, ByVal passKey As String, ByVal userState As Object)
            ' Same lazy delegate setup as for the report operation, kept in a separate field.
            If (Me.GetMugOperationCompleted Is Nothing) Then
                Me.GetMugOperationCompleted = AddressOf Me.OnGetMugOperationCompleted
            End If
            ' Queues the request and returns; the outcome arrives through GetMugCompleted.
            Me.InvokeAsync("GetMug", New Object() {mug_id, passKey}, Me.GetMugOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMugOperationCompleted(ByVal arg As Object)
            ' Skips building the argument object when no handler is attached to GetMugCompleted.
            If (Not (Me.GetMugCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs results, error, cancel flag and user state into GetMugCompletedEventArgs
                ' for the handlers.
                RaiseEvent GetMugCompleted(Me, New GetMugCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call started with the same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or an empty string counts as not local and never reaches the Uri
                ' constructor.
                Return false
            End If
            ' The Uri constructor throws for relative or malformed text, so a bad Url can fail in
            ' the constructor or in the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the report call; the report text is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results of the completed report call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws the stored error or a cancellation exception before any result is
                ' returned.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to String; Nothing passes through as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMugCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the GetMug call; index 0 is expected to be the decoded byte array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results of the completed GetMug call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Reading Result after a failed or cancelled call throws; check Error and
                ' Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Returns the byte array from results(0); a reply without data gives Nothing
                ' rather than an empty array.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
End Namespace
