' Defines the WCF client side of the Lockdown proxy service: three operations, each in a blocking
' and a Task-returning form, and the wrapped message classes they exchange. Each request or reply
' travels as one wrapper element in the tempuri.org namespace, holding the class's body members in
' their Order. Test sends an empty Test element and reads TestResult back. DownloadUpdate returns
' file details with the contents as a stream. Option Strict Off permits implicit narrowing and
' late binding in this file.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace LockdownProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Test", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class TestRequest
        
        ''' <summary>
        ''' An empty instance is the whole Test request, since the class has no body members.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RemoteFileInfoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class RemoteFileInfo
        
        ''' <summary>
        ''' Order fixes the element sequence in the response body: FileName, then Length, then the
        ''' stream.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public FileName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public Length As Long
        
        ''' <summary>
        ''' The file contents arrive as a stream rather than as a byte array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public FileByteStream As System.IO.Stream
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Partial Public Class TestResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public TestResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' ConfigurationName is the contract name that a client endpoint in the configuration file must
    ''' give to bind to this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="LockdownProxy.ILockdownProxyService")>  _
    Public Interface ILockdownProxyService
        
        ''' <summary>
        ''' The blocking and Task forms share one Action, so WCF treats them as a single operation.
        ''' ReplyAction * leaves the action of the reply unchecked.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DownloadUpdate", ReplyAction:="*")>  _
        Function DownloadUpdate(ByVal request As LockdownProxyUpdate) As RemoteFileInfo
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DownloadUpdate", ReplyAction:="*")>  _
        Function DownloadUpdateAsync(ByVal request As LockdownProxyUpdate) As System.Threading.Tasks.Task(Of RemoteFileInfo)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAvailable", ReplyAction:="*")>  _
        Function UpdateAvailable(ByVal request As LockdownProxyUpdate) As AvailableUpdate
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAvailable", ReplyAction:="*")>  _
        Function UpdateAvailableAsync(ByVal request As LockdownProxyUpdate) As System.Threading.Tasks.Task(Of AvailableUpdate)
        
        ''' <summary>
        ''' TestResponse wraps a single string, so a Test round trip yields just that TestResult
        ''' value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Test", ReplyAction:="*")>  _
        Function Test(ByVal request As TestRequest) As TestResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Test", ReplyAction:="*")>  _
        Function TestAsync(ByVal request As TestRequest) As System.Threading.Tasks.Task(Of TestResponse)
        
    End Interface
End Namespace
