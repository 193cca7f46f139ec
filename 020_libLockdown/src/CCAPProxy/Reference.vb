' Sends SOAP requests to the CCAPProxy service. Each public method packs its arguments into an
' Object array in parameter order, passes that array with the operation name to the inherited
' Invoke, and casts element 0 of the reply to its declared result type. Every call is synchronous:
' it blocks until the reply arrives or Invoke throws. Each call goes to whatever Url holds at that
' moment.
Option Strict Off
Option Explicit On

' Client of the CCAPProxy web service that CCAPProxyWrapper calls, in the form the proxy generator
' (SoapHttpClientProtocol) gives it. ServiceWrappers.GetCCAPProxyService sets Url from its endpoint.

Namespace CCAPProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CCAPProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CCAPProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' Calls made before Url is replaced go to this address on the local machine.
            Me.Url = "http://localhost/CCAPProxy.asmx"
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction and wraps the parameters in an element named after
        ''' the operation. Literal use means no SOAP encoding type information is added to the XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AccountChanges", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AccountChanges(ByVal Token As String, ByVal Credentials As WSCCAPPProxyCredentials, ByVal request As AccountChangesRequest) As AccountChangesResponse
            ' Invoke pairs array elements with the method's parameters by position, so this order
            ' (token, credentials, request) must follow the signature.
            Dim results() As Object = Me.Invoke("AccountChanges", New Object() {Token, Credentials, request})
            ' The cast keeps whatever the reply held, so a reply without a response body value
            ' gives Nothing here.
            Return CType(results(0),AccountChangesResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClearModifiedFlag", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClearModifiedFlag(ByVal Token As String, ByVal Credentials As WSCCAPPProxyCredentials, ByVal RefNo As String) As Boolean
            Dim results() As Object = Me.Invoke("ClearModifiedFlag", New Object() {Token, Credentials, RefNo})
            ' Under VB conversion rules, CType of an Object holding Nothing to Boolean yields
            ' False, so only a stored True returns True.
            Return CType(results(0),Boolean)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DetaineeByPermanentID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DetaineeByPermanentID(ByVal Token As String, ByVal PermanentID As String, ByVal Credentials As WSCCAPPProxyCredentials) As ResidentAccountResult
            ' Credentials comes last here, unlike in AccountChanges and ClearModifiedFlag.
            ' Reordering the method's parameters means reordering this array too.
            Dim results() As Object = Me.Invoke("DetaineeByPermanentID", New Object() {Token, PermanentID, Credentials})
            Return CType(results(0),ResidentAccountResult)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SynchronizeAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts(ByVal Token As String, ByVal EndPoint As String) As ResidentResult()
            ' Sends the endpoint as a bare string with no credentials object, whereas
            ' SynchronizeAccounts2 sends the whole WSCCAPPProxyCredentials.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {Token, EndPoint})
            ' Returns the ResidentResult array as deserialized. When the reply carries no array
            ' element, the result is Nothing, so callers test for it before looping.
            Return CType(results(0),ResidentResult())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SynchronizeAccounts2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts2(ByVal Token As String, ByVal Credentials As WSCCAPPProxyCredentials) As ResidentResult()
            ' Same result type as SynchronizeAccounts, so code that reads the resident array can
            ' serve either call.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts2", New Object() {Token, Credentials})
            Return CType(results(0),ResidentResult())
        End Function
    End Class
End Namespace
