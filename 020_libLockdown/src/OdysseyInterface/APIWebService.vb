' Wraps a SOAP endpoint in a client proxy with six remote operations, each sending an XML string
' and a site key and returning the service's string reply; the retry variants also send a retry
' count. Every operation has three calling styles that share one wire name: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and Async overloads whose
' lazily created callback raises a matching Completed event. The shadowed Url and
' UseDefaultCredentials properties share one flag. Because of it, default credentials switched on
' automatically for a localhost endpoint are switched off again when the URL moves to another
' host, unless a caller set them explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OdysseyInterface
    
    ''' <summary>
    ''' The binding name and namespace here, together with each method's SOAP attribute, are read by
    ''' the base class to build the request envelope and the action header, so editing these strings
    ''' changes what goes over the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="APIWebServiceSoap", [Namespace]:="http://www.tylertech.com/")>  _
    Public Class APIWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, Nothing until the first Async call of that
        ''' operation on this instance, then reused for every later call.
        ''' </summary>
        Private OdysseyTxnExecutionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OdysseyTxnExecutionAllowFaultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OdysseyTxnExecutionWithRetryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OdysseyMsgExecutionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OdysseyMsgExecutionAllowFaultsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through the shadowed setter, or
        ''' when the constructor's URL is not local; while it is False, the Url setter may switch
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = "http://10.10.10.23/webservices/apiwebservice.asmx"
            ' Only a localhost endpoint on port 1024 or above gets default credentials
            ' automatically; the built-in endpoint's host is not localhost, so a fresh instance
            ' takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, because the shadowed UseDefaultCredentials
                ' setter has just set the flag to True; resetting it marks the credentials as
                ' automatic so that a later move to a non-local Url can undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True the Url setter never touches credentials, so later Url
                ' changes leave UseDefaultCredentials as it was.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base property, so the credential rule runs only when
        ''' the proxy is used through this type; code holding a base-class reference sets the URL
        ''' without it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are dropped only when all three conditions hold: the current URL is
                ' local, nobody set credentials explicitly, and the new URL is not local. Example:
                ' moving from localhost port 8080 to any other host clears them, while moving from
                ' localhost 8080 to localhost 9000 keeps them. The old value must be read from
                ' MyBase.Url before the assignment below overwrites it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False and the
                    ' rule keeps applying to later Url changes.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, marks the choice as explicit, and
        ''' from then on Url changes no longer alter it.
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
        ''' Raised by the private completion handlers when an Async call finishes; VB exposes each
        ''' event's delegate as a hidden field named with an Event suffix, which those handlers test
        ''' before building the event arguments.
        ''' </summary>
        Public Event OdysseyTxnExecutionCompleted As OdysseyTxnExecutionCompletedEventHandler
        
        Public Event OdysseyTxnExecutionAllowFaultsCompleted As OdysseyTxnExecutionAllowFaultsCompletedEventHandler
        
        Public Event OdysseyTxnExecutionWithRetryCompleted As OdysseyTxnExecutionWithRetryCompletedEventHandler
        
        Public Event OdysseyTxnExecutionWithRetryAllowFaultsCompleted As OdysseyTxnExecutionWithRetryAllowFaultsCompletedEventHandler
        
        Public Event OdysseyMsgExecutionCompleted As OdysseyMsgExecutionCompletedEventHandler
        
        Public Event OdysseyMsgExecutionAllowFaultsCompleted As OdysseyMsgExecutionAllowFaultsCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the arguments become child elements of a
        ''' wrapper element named after the operation, and the single result element of the reply
        ''' becomes the returned string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyTxnExecution", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyTxnExecution(ByVal odysseyTransactionXML As String, ByVal siteKey As String) As String
            ' Invoke serializes the array in parameter order, sends it and blocks until the reply
            ' arrives; a SOAP fault comes back as a SoapException and a transport failure as a
            ' WebException. The name string must match this attributed method, because the base
            ' class looks up the action and namespaces by that name.
            Dim results() As Object = Me.Invoke("OdysseyTxnExecution", New Object() {odysseyTransactionXML, siteKey})
            ' Element 0 of the results array holds the operation's return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking; callback and asyncState pass through unchanged,
        ''' and the reply is read only when the matching End method is called with the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginOdysseyTxnExecution(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OdysseyTxnExecution", New Object() {odysseyTransactionXML, siteKey}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyTxnExecution(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot be singled out later by CancelAsync, and
        ''' several such calls cannot be pending on one instance at the same time.
        ''' </summary>
        Public Overloads Sub OdysseyTxnExecutionAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String)
            Me.OdysseyTxnExecutionAsync(odysseyTransactionXML, siteKey, Nothing)
        End Sub
        
        Public Overloads Sub OdysseyTxnExecutionAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance, pointing at the private handler
            ' below.
            If (Me.OdysseyTxnExecutionOperationCompleted Is Nothing) Then
                Me.OdysseyTxnExecutionOperationCompleted = AddressOf Me.OnOdysseyTxnExecutionOperationCompleted
            End If
            ' InvokeAsync runs the request in the background and afterwards calls the delegate
            ' with an InvokeCompletedEventArgs, posted through the synchronization context
            ' captured at the start, so on a UI thread the Completed event fires back on that
            ' thread.
            Me.InvokeAsync("OdysseyTxnExecution", New Object() {odysseyTransactionXML, siteKey}, Me.OdysseyTxnExecutionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion arguments typed as Object and converts them into
        ''' the operation's own Completed event.
        ''' </summary>
        Private Sub OnOdysseyTxnExecutionOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the cast and allocation are skipped and the outcome,
            ' including any error, is discarded.
            If (Not (Me.OdysseyTxnExecutionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands over the raw Results array, the error, the cancelled flag and the user
                ' state unchanged.
                RaiseEvent OdysseyTxnExecutionCompleted(Me, New OdysseyTxnExecutionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The client sends the same parameters as the plain transaction call and handles the reply
        ''' in the same way; only the SOAP action and wrapper element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyTxnExecutionAllowFaults", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyTxnExecutionAllowFaults(ByVal odysseyTransactionXML As String, ByVal siteKey As String) As String
            Dim results() As Object = Me.Invoke("OdysseyTxnExecutionAllowFaults", New Object() {odysseyTransactionXML, siteKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOdysseyTxnExecutionAllowFaults(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OdysseyTxnExecutionAllowFaults", New Object() {odysseyTransactionXML, siteKey}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyTxnExecutionAllowFaults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OdysseyTxnExecutionAllowFaultsAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String)
            Me.OdysseyTxnExecutionAllowFaultsAsync(odysseyTransactionXML, siteKey, Nothing)
        End Sub
        
        Public Overloads Sub OdysseyTxnExecutionAllowFaultsAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal userState As Object)
            If (Me.OdysseyTxnExecutionAllowFaultsOperationCompleted Is Nothing) Then
                Me.OdysseyTxnExecutionAllowFaultsOperationCompleted = AddressOf Me.OnOdysseyTxnExecutionAllowFaultsOperationCompleted
            End If
            Me.InvokeAsync("OdysseyTxnExecutionAllowFaults", New Object() {odysseyTransactionXML, siteKey}, Me.OdysseyTxnExecutionAllowFaultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnOdysseyTxnExecutionAllowFaultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.OdysseyTxnExecutionAllowFaultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OdysseyTxnExecutionAllowFaultsCompleted(Me, New OdysseyTxnExecutionAllowFaultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds retryCount as a third wrapped element after siteKey; on the client side this is
        ''' still a single request, with no retry loop.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyTxnExecutionWithRetry", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyTxnExecutionWithRetry(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer) As String
            ' The Integer is boxed into the argument array, and its position must match the
            ' parameter order declared on this method.
            Dim results() As Object = Me.Invoke("OdysseyTxnExecutionWithRetry", New Object() {odysseyTransactionXML, siteKey, retryCount})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOdysseyTxnExecutionWithRetry(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three arguments in the same order as the blocking call, since the base
            ' class maps them onto this method's declared parameters.
            Return Me.BeginInvoke("OdysseyTxnExecutionWithRetry", New Object() {odysseyTransactionXML, siteKey, retryCount}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyTxnExecutionWithRetry(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OdysseyTxnExecutionWithRetryAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer)
            Me.OdysseyTxnExecutionWithRetryAsync(odysseyTransactionXML, siteKey, retryCount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing a distinct userState object per call lets several retry calls be pending on one
        ''' instance and lets each be cancelled on its own.
        ''' </summary>
        Public Overloads Sub OdysseyTxnExecutionWithRetryAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer, ByVal userState As Object)
            If (Me.OdysseyTxnExecutionWithRetryOperationCompleted Is Nothing) Then
                Me.OdysseyTxnExecutionWithRetryOperationCompleted = AddressOf Me.OnOdysseyTxnExecutionWithRetryOperationCompleted
            End If
            ' The retry count travels in the same array position as in the blocking call.
            Me.InvokeAsync("OdysseyTxnExecutionWithRetry", New Object() {odysseyTransactionXML, siteKey, retryCount}, Me.OdysseyTxnExecutionWithRetryOperationCompleted, userState)
        End Sub
        
        Private Sub OnOdysseyTxnExecutionWithRetryOperationCompleted(ByVal arg As Object)
            If (Not (Me.OdysseyTxnExecutionWithRetryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OdysseyTxnExecutionWithRetryCompleted(Me, New OdysseyTxnExecutionWithRetryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines the retry-count argument with the allow-faults action; its parameters and reply
        ''' handling match the retry call exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyTxnExecutionWithRetryAllowFaults", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyTxnExecutionWithRetryAllowFaults(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer) As String
            Dim results() As Object = Me.Invoke("OdysseyTxnExecutionWithRetryAllowFaults", New Object() {odysseyTransactionXML, siteKey, retryCount})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOdysseyTxnExecutionWithRetryAllowFaults(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OdysseyTxnExecutionWithRetryAllowFaults", New Object() {odysseyTransactionXML, siteKey, retryCount}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyTxnExecutionWithRetryAllowFaults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OdysseyTxnExecutionWithRetryAllowFaultsAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer)
            Me.OdysseyTxnExecutionWithRetryAllowFaultsAsync(odysseyTransactionXML, siteKey, retryCount, Nothing)
        End Sub
        
        Public Overloads Sub OdysseyTxnExecutionWithRetryAllowFaultsAsync(ByVal odysseyTransactionXML As String, ByVal siteKey As String, ByVal retryCount As Integer, ByVal userState As Object)
            If (Me.OdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted Is Nothing) Then
                Me.OdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted = AddressOf Me.OnOdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted
            End If
            Me.InvokeAsync("OdysseyTxnExecutionWithRetryAllowFaults", New Object() {odysseyTransactionXML, siteKey, retryCount}, Me.OdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnOdysseyTxnExecutionWithRetryAllowFaultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.OdysseyTxnExecutionWithRetryAllowFaultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OdysseyTxnExecutionWithRetryAllowFaultsCompleted(Me, New OdysseyTxnExecutionWithRetryAllowFaultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends message XML instead of transaction XML but is otherwise wired like the plain
        ''' transaction call: two wrapped string elements go in and one string comes out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyMsgExecution", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyMsgExecution(ByVal odysseyMessageXML As String, ByVal siteKey As String) As String
            Dim results() As Object = Me.Invoke("OdysseyMsgExecution", New Object() {odysseyMessageXML, siteKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOdysseyMsgExecution(ByVal odysseyMessageXML As String, ByVal siteKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OdysseyMsgExecution", New Object() {odysseyMessageXML, siteKey}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyMsgExecution(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OdysseyMsgExecutionAsync(ByVal odysseyMessageXML As String, ByVal siteKey As String)
            Me.OdysseyMsgExecutionAsync(odysseyMessageXML, siteKey, Nothing)
        End Sub
        
        Public Overloads Sub OdysseyMsgExecutionAsync(ByVal odysseyMessageXML As String, ByVal siteKey As String, ByVal userState As Object)
            If (Me.OdysseyMsgExecutionOperationCompleted Is Nothing) Then
                Me.OdysseyMsgExecutionOperationCompleted = AddressOf Me.OnOdysseyMsgExecutionOperationCompleted
            End If
            Me.InvokeAsync("OdysseyMsgExecution", New Object() {odysseyMessageXML, siteKey}, Me.OdysseyMsgExecutionOperationCompleted, userState)
        End Sub
        
        Private Sub OnOdysseyMsgExecutionOperationCompleted(ByVal arg As Object)
            If (Not (Me.OdysseyMsgExecutionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OdysseyMsgExecutionCompleted(Me, New OdysseyMsgExecutionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Message counterpart of the allow-faults transaction call, with the same two-parameter
        ''' shape and the same single string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.tylertech.com/OdysseyMsgExecutionAllowFaults", RequestNamespace:="http://www.tylertech.com/", ResponseNamespace:="http://www.tylertech.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OdysseyMsgExecutionAllowFaults(ByVal odysseyMessageXML As String, ByVal siteKey As String) As String
            Dim results() As Object = Me.Invoke("OdysseyMsgExecutionAllowFaults", New Object() {odysseyMessageXML, siteKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOdysseyMsgExecutionAllowFaults(ByVal odysseyMessageXML As String, ByVal siteKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OdysseyMsgExecutionAllowFaults", New Object() {odysseyMessageXML, siteKey}, callback, asyncState)
        End Function
        
        Public Function EndOdysseyMsgExecutionAllowFaults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OdysseyMsgExecutionAllowFaultsAsync(ByVal odysseyMessageXML As String, ByVal siteKey As String)
            Me.OdysseyMsgExecutionAllowFaultsAsync(odysseyMessageXML, siteKey, Nothing)
        End Sub
        
        Public Overloads Sub OdysseyMsgExecutionAllowFaultsAsync(ByVal odysseyMessageXML As String, ByVal siteKey As String, ByVal userState As Object)
            If (Me.OdysseyMsgExecutionAllowFaultsOperationCompleted Is Nothing) Then
                Me.OdysseyMsgExecutionAllowFaultsOperationCompleted = AddressOf Me.OnOdysseyMsgExecutionAllowFaultsOperationCompleted
            End If
            ' Each operation passes its own completion delegate, so when different operations are
            ' pending at once, each completion still reaches its matching event.
            Me.InvokeAsync("OdysseyMsgExecutionAllowFaults", New Object() {odysseyMessageXML, siteKey}, Me.OdysseyMsgExecutionAllowFaultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnOdysseyMsgExecutionAllowFaultsOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, arg is always the InvokeCompletedEventArgs produced by
            ' InvokeAsync, so the direct CType cast holds.
            If (Not (Me.OdysseyMsgExecutionAllowFaultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OdysseyMsgExecutionAllowFaultsCompleted(Me, New OdysseyMsgExecutionAllowFaultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which matches userState against calls started through the
        ''' Async overloads; the Begin/End calls take an asyncState instead and are not tracked by
        ''' it.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL, or the String.Empty reference, returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which then propagates out of the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default when no port is written, so an http localhost
            ' URL without a port reports 80 and fails the test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
