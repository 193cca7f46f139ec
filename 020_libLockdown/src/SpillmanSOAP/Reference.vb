' A SOAP client for one RPC-style operation that sends an XML document as a string and returns the
' service's reply as a string, plus the typed args for its completion event. The call is available
' three ways: blocking through Invoke, as a Begin/End IAsyncResult pair, or event-based through
' processXMLDocumentAsync. In the event-based style a cached callback raises
' processXMLDocumentCompleted, and the args' Result getter rethrows any failure. The Url and
' UseDefaultCredentials properties share a flag, so default credentials turned on automatically
' for a localhost endpoint are turned off when the URL moves away from it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SpillmanSOAP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="soaSoapBinding", [Namespace]:="urn:soa")>  _
    Public Class ProcessXMLService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate, created on the first event-based call and reused afterwards.
        ''' </summary>
        Private processXMLDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were enabled automatically for a local URL; the Url
        ''' setter uses it to undo that choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing setter; the default host is not localhost,
            ' so the Else branch marks credentials as explicitly set.
            Me.Url = "http://rnd.spillman.com:8060/XmlQueryServer/services/soa"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowing setter sets the flag to true, so the following line must run after
                ' it to restore false.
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
                ' Compares the current base URL with the new value before assigning: it turns
                ' default credentials off only when leaving an automatically enabled local
                ' endpoint for a non-local one.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag is not flipped to explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment stops later Url changes from adjusting credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event processXMLDocumentCompleted As processXMLDocumentCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="urn:soa", ResponseNamespace:="urn:soa")>  _
        Public Function processXMLDocument(ByVal xml As String) As <System.Xml.Serialization.SoapElementAttribute("processXMLDocumentReturn")> String
            ' RPC style wraps the xml argument in a request element in the "urn:soa" namespace;
            ' the reply element processXMLDocumentReturn is deserialised into results(0).
            Dim results() As Object = Me.Invoke("processXMLDocument", New Object() {xml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginprocessXMLDocument(ByVal xml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking; finish it with EndprocessXMLDocument using the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("processXMLDocument", New Object() {xml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndprocessXMLDocument(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and throws any failure of the call before returning the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub processXMLDocumentAsync(ByVal xml As String)
            ' Forwards with no userState, so this call cannot be targeted by CancelAsync.
            Me.processXMLDocumentAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub processXMLDocumentAsync(ByVal xml As String, ByVal userState As Object)
            ' Delegate built once per instance and reused.
            If (Me.processXMLDocumentOperationCompleted Is Nothing) Then
                Me.processXMLDocumentOperationCompleted = AddressOf Me.OnprocessXMLDocumentOperationCompleted
            End If
            Me.InvokeAsync("processXMLDocument", New Object() {xml}, Me.processXMLDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnprocessXMLDocumentOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion, including any error, is silently dropped.
            If (Not (Me.processXMLDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results, error, cancellation flag and userState to the typed args.
                RaiseEvent processXMLDocumentCompleted(Me, New processXMLDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending event-based call whose userState matches.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for host "localhost", compared case-insensitively, on port 1024 or above;
        ''' Nothing or String.Empty give false, and an unparsable string makes the Uri constructor
        ''' throw.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class processXMLDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array; element 0 holds the reply string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so a returned value always comes
                ' from a completed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
