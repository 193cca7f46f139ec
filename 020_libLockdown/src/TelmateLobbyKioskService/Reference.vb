' Calls three operations of the resident service: listing current residents, fetching pending
' transfers of a given type, and confirming transfers. Each function hands its arguments to the
' inherited Invoke, which builds the SOAP RPC request, posts it to Url and returns the decoded
' reply. Faults from the service surface as exceptions thrown by Invoke, not as return values.
Option Strict Off
Option Explicit On

' Client of the lobby-kiosk web service (ResidentWs, SOAP RPC encoded) that
' TelmateLobbyKioskIntegration calls, in the form the proxy generator (SoapHttpClientProtocol) gives
' it, like its sibling CommissaryWsService. The caller sets Url and Credentials from its settings.

Namespace TelmateLobbyKioskService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ResidentWsResidentWsBinding", [Namespace]:="urn:ActionWebService")>  _
    Partial Public Class ResidentWsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The constructor runs before the caller can act, so this default Url holds only until the
        ''' caller assigns its own. A client used without that assignment talks to the local
        ''' machine.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost/resident_ws/api"
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/resident_ws/api/GetCurrentResidents", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetCurrentResidents() As <System.Xml.Serialization.SoapElementAttribute("return")> Resident()
            ' Invoke finds the method's SOAP settings by this name string, so the string must
            ' match the function name. New Object(-1) {} is an empty argument list, and results(0)
            ' is the return value.
            Dim results() As Object = Me.Invoke("GetCurrentResidents", New Object(-1) {})
            Return CType(results(0),Resident())
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/resident_ws/api/GetPendingTransfersByType", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetPendingTransfersByType(ByVal transfer_type As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Transfer()
            ' transfer_type goes out as an encoded int. Its meaning is fixed by the service, not
            ' by this code.
            Dim results() As Object = Me.Invoke("GetPendingTransfersByType", New Object() {transfer_type})
            Return CType(results(0),Transfer())
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/resident_ws/api/ConfirmPendingTransfers", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function ConfirmPendingTransfers(ByVal transfers() As Transfer) As <System.Xml.Serialization.SoapElementAttribute("return")> Transfer()
            ' Accepts the same Transfer type that GetPendingTransfersByType returns, so those
            ' records can be passed straight back. The reply is again an array of Transfer.
            Dim results() As Object = Me.Invoke("ConfirmPendingTransfers", New Object() {transfers})
            Return CType(results(0),Transfer())
        End Function
    End Class
End Namespace
