' Defines the request and reply messages, and the client, for a remote update service. A caller
' gives a component's current version and an UpdateProcessTypes value, asks UpdateAvailable
' whether a newer version exists, and can call DownloadUpdate to receive the file as a stream.
' LockdownProxyUpdate is the request for both calls, and AvailableUpdate is the reply to the
' check. LockdownProxyServiceClient offers each operation in two forms. The message form passes
' whole message objects straight to the channel. The flattened form builds the request from plain
' arguments, calls the message form through the interface, and unpacks the reply into a return
' value and ByRef outputs.
Namespace LockdownProxy
    
    ''' <summary>
    ''' Wrapped message contract: both members travel in the body inside one element named
    ''' LockdownProxyUpdate, and Order puts CurrentVersion first and UpdateType second.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="LockdownProxyUpdate", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class LockdownProxyUpdate
        
        '''<summary>
        '''The current version for the passed component
        '''</summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public CurrentVersion As String
        
        ''' <summary>
        ''' An enum field always holds a value, so a request built with the parameterless
        ''' constructor and left unset sends UpdateType as 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public UpdateType As UpdateProcessTypes
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The flattened client methods do not use this constructor; they call the parameterless
        ''' one and then set both fields.
        ''' </summary>
        Public Sub New(ByVal CurrentVersion As String, ByVal UpdateType As UpdateProcessTypes)
            MyBase.New
            Me.CurrentVersion = CurrentVersion
            Me.UpdateType = UpdateType
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply of UpdateAvailable. All four of its values travel as SOAP headers rather than in
    ''' the body, so the wrapped body is an empty AvailableUpdate element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AvailableUpdate", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AvailableUpdate
        
        '''<summary>
        '''The current version for the passed component
        '''</summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/"),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public CurrentVersion As String
        
        '''<summary>
        '''The new available version for the passed component
        '''</summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/"),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public NewVersion As String
        
        '''<summary>
        '''True if an update is available
        '''</summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public UpdateAvailable As Boolean
        
        '''<summary>
        '''The passed update processing type
        '''</summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public UpdateType As UpdateProcessTypes
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills all four headers at once; UpdateAvailable on the client reads them back one by
        ''' one.
        ''' </summary>
        Public Sub New(ByVal CurrentVersion As String, ByVal NewVersion As String, ByVal UpdateAvailable As Boolean, ByVal UpdateType As UpdateProcessTypes)
            MyBase.New
            Me.CurrentVersion = CurrentVersion
            Me.NewVersion = NewVersion
            Me.UpdateAvailable = UpdateAvailable
            Me.UpdateType = UpdateType
        End Sub
    End Class
    
    ''' <summary>
    ''' The message-form methods carry EditorBrowsable Advanced, which hides them from IntelliSense
    ''' by default and leaves the flattened overloads with plain arguments in view.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class LockdownProxyServiceClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.LockdownProxy.ILockdownProxyService)
        Implements libLockdown.LockdownProxy.ILockdownProxyService
        
        ''' <summary>
        ''' Reads the binding and address for ILockdownProxyService from configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Uses the given binding and address and reads no configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message form: the request object goes straight to the channel, and the whole
        ''' RemoteFileInfo comes back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadUpdate(ByVal request As libLockdown.LockdownProxy.LockdownProxyUpdate) As libLockdown.LockdownProxy.RemoteFileInfo Implements libLockdown.LockdownProxy.ILockdownProxyService.DownloadUpdate
            Return MyBase.Channel.DownloadUpdate(request)
        End Function
        
        ''' <summary>
        ''' Builds a LockdownProxyUpdate, sends it, and splits the RemoteFileInfo reply: Length and
        ''' FileByteStream come back through the Out parameters, and FileName is the return value.
        ''' The stream reference is passed on as is, so the caller reads from the reply's own
        ''' stream.
        ''' </summary>
        Public Function DownloadUpdate(ByVal CurrentVersion As String, ByVal UpdateType As UpdateProcessTypes, <System.Runtime.InteropServices.Out()> ByRef Length As Long, <System.Runtime.InteropServices.Out()> ByRef FileByteStream As System.IO.Stream) As String
            Dim inValue As libLockdown.LockdownProxy.LockdownProxyUpdate = New libLockdown.LockdownProxy.LockdownProxyUpdate()
            inValue.CurrentVersion = CurrentVersion
            inValue.UpdateType = UpdateType
            ' Calling through the interface routes the request to the Implements member, which
            ' forwards it to the channel.
            Dim retVal As libLockdown.LockdownProxy.RemoteFileInfo = CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).DownloadUpdate(inValue)
            Length = retVal.Length
            FileByteStream = retVal.FileByteStream
            Return retVal.FileName
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadUpdateAsync(ByVal request As libLockdown.LockdownProxy.LockdownProxyUpdate) As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.RemoteFileInfo) Implements libLockdown.LockdownProxy.ILockdownProxyService.DownloadUpdateAsync
            Return MyBase.Channel.DownloadUpdateAsync(request)
        End Function
        
        ''' <summary>
        ''' ByRef outputs could not be set when the reply arrives later, so this form hands back the
        ''' RemoteFileInfo Task, and the caller takes Length, FileByteStream and FileName from its
        ''' result.
        ''' </summary>
        Public Function DownloadUpdateAsync(ByVal CurrentVersion As String, ByVal UpdateType As UpdateProcessTypes) As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.RemoteFileInfo)
            Dim inValue As libLockdown.LockdownProxy.LockdownProxyUpdate = New libLockdown.LockdownProxy.LockdownProxyUpdate()
            inValue.CurrentVersion = CurrentVersion
            inValue.UpdateType = UpdateType
            Return CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).DownloadUpdateAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAvailable(ByVal request As libLockdown.LockdownProxy.LockdownProxyUpdate) As libLockdown.LockdownProxy.AvailableUpdate Implements libLockdown.LockdownProxy.ILockdownProxyService.UpdateAvailable
            Return MyBase.Channel.UpdateAvailable(request)
        End Function
        
        ''' <summary>
        ''' CurrentVersion and UpdateType work in both directions: their values go out in the
        ''' request and are then overwritten with what the reply headers hold. UpdateAvailable1
        ''' receives the flag, and the return value is NewVersion.
        ''' </summary>
        Public Function UpdateAvailable(ByRef CurrentVersion As String, ByRef UpdateType As UpdateProcessTypes, <System.Runtime.InteropServices.Out()> ByRef UpdateAvailable1 As Boolean) As String
            Dim inValue As libLockdown.LockdownProxy.LockdownProxyUpdate = New libLockdown.LockdownProxy.LockdownProxyUpdate()
            inValue.CurrentVersion = CurrentVersion
            inValue.UpdateType = UpdateType
            Dim retVal As libLockdown.LockdownProxy.AvailableUpdate = CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).UpdateAvailable(inValue)
            ' This overwrites the caller's own variables, so a caller that needs the values it
            ' sent must copy them before the call.
            CurrentVersion = retVal.CurrentVersion
            UpdateAvailable1 = retVal.UpdateAvailable
            UpdateType = retVal.UpdateType
            Return retVal.NewVersion
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateAvailableAsync(ByVal request As libLockdown.LockdownProxy.LockdownProxyUpdate) As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.AvailableUpdate) Implements libLockdown.LockdownProxy.ILockdownProxyService.UpdateAvailableAsync
            Return MyBase.Channel.UpdateAvailableAsync(request)
        End Function
        
        ''' <summary>
        ''' Like DownloadUpdateAsync, this returns the whole AvailableUpdate Task because ByRef
        ''' outputs cannot be filled after the call returns.
        ''' </summary>
        Public Function UpdateAvailableAsync(ByVal CurrentVersion As String, ByVal UpdateType As UpdateProcessTypes) As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.AvailableUpdate)
            Dim inValue As libLockdown.LockdownProxy.LockdownProxyUpdate = New libLockdown.LockdownProxy.LockdownProxyUpdate()
            inValue.CurrentVersion = CurrentVersion
            inValue.UpdateType = UpdateType
            Return CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).UpdateAvailableAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function Test(ByVal request As libLockdown.LockdownProxy.TestRequest) As libLockdown.LockdownProxy.TestResponse Implements libLockdown.LockdownProxy.ILockdownProxyService.Test
            Return MyBase.Channel.Test(request)
        End Function
        
        ''' <summary>
        ''' Sends an empty TestRequest and returns only TestResult from the reply.
        ''' </summary>
        Public Function Test() As String
            Dim inValue As libLockdown.LockdownProxy.TestRequest = New libLockdown.LockdownProxy.TestRequest()
            Dim retVal As libLockdown.LockdownProxy.TestResponse = CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).Test(inValue)
            Return retVal.TestResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function TestAsync(ByVal request As libLockdown.LockdownProxy.TestRequest) As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.TestResponse) Implements libLockdown.LockdownProxy.ILockdownProxyService.TestAsync
            Return MyBase.Channel.TestAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same empty request as Test and returns the TestResponse Task; the caller
        ''' reads TestResult once that Task completes.
        ''' </summary>
        Public Function TestAsync() As System.Threading.Tasks.Task(Of libLockdown.LockdownProxy.TestResponse)
            Dim inValue As libLockdown.LockdownProxy.TestRequest = New libLockdown.LockdownProxy.TestRequest()
            Return CType(Me, libLockdown.LockdownProxy.ILockdownProxyService).TestAsync(inValue)
        End Function
    End Class
End Namespace
