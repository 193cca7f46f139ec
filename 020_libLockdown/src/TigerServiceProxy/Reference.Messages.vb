' Describes the inmate roster call for the WCF client. The request body carries a token and
' credentials in a fixed order, and the response body wraps a single roster result. The interface
' declares a synchronous and a task-based form of the one operation, both bound to the same SOAP
' action. A channel built from the interface serializes these bodies with DataContractSerializer.
Option Strict Off
Option Explicit On

' Service contract and message contracts of this service reference, in the form the
' proxy generator gives them, with the parts its client sends and reads.

Namespace TigerServiceProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://deposits.example/TigerServiceProxy/")>  _
    Partial Public Class GetInmateRosterRequestBody
        
        ''' <summary>
        ''' Because EmitDefaultValue is False, a Nothing token is left out of the message entirely
        ''' instead of being sent as an empty element. Order 0 places it before Credentials.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Token As String
        
        ''' <summary>
        ''' This is also dropped from the message when Nothing, so the service sees no credentials
        ''' element at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Credentials As WSTigerProxyCredentials
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor whose arguments map straight onto the two members.
        ''' </summary>
        Public Sub New(ByVal Token As String, ByVal Credentials As WSTigerProxyCredentials)
            MyBase.New
            Me.Token = Token
            Me.Credentials = Credentials
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://deposits.example/TigerServiceProxy/")>  _
    Partial Public Class GetInmateRosterResponseBody
        
        ''' <summary>
        ''' Stays Nothing when the reply omits the result, because a member absent from the message
        ''' keeps its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetInmateRosterResult As GetInmateRosterV3Response
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a response body be built directly around an existing result.
        ''' </summary>
        Public Sub New(ByVal GetInmateRosterResult As GetInmateRosterV3Response)
            MyBase.New
            Me.GetInmateRosterResult = GetInmateRosterResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://deposits.example/TigerServiceProxy/", ConfigurationName:="TigerServiceProxy.TigerServiceProxySoap")>  _
    Public Interface TigerServiceProxySoap
        
        ''' <summary>
        ''' ReplyAction "*" accepts a reply carrying any action value, so a mismatched reply action
        ''' does not fail the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://deposits.example/TigerServiceProxy/GetInmateRoster", ReplyAction:="*")>  _
        Function GetInmateRoster(ByVal request As GetInmateRosterRequest) As GetInmateRosterResponse
        
        ''' <summary>
        ''' This shares the synchronous action, so both forms reach one service operation. WCF pairs
        ''' them because the Async suffix marks this as the task-based form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://deposits.example/TigerServiceProxy/GetInmateRoster", ReplyAction:="*")>  _
        Function GetInmateRosterAsync(ByVal request As GetInmateRosterRequest) As System.Threading.Tasks.Task(Of GetInmateRosterResponse)
        
    End Interface
End Namespace
