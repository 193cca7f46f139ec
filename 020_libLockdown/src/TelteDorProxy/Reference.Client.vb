' Wraps one SOAP operation of the TelteDor service for callers. GetInmates packs the request and
' the token credentials into an argument array in the declared order. The base protocol then sends
' them as a document-literal, wrapped call and returns the deserialized reply. Url must point at
' the live service before a call, because the constructor only sets a local default.
Option Strict Off
Option Explicit On

' Client of the TelteDorProxy web service that TelteDorServiceWrapper calls, in the form the proxy
' generator (SoapHttpClientProtocol) gives it. ServiceWrappers.GetTelteDorService sets Url from its endpoint.

Namespace TelteDorProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TelteDorProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class TelteDorProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This is only a default address, so a call made before Url is reassigned goes to the
            ' local machine.
            Me.Url = "http://localhost/TelteDorProxy.asmx"
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmates(ByVal Request As TelteDorRequest, ByVal TokenCredentials As AnswerComponents) As TelteDorGetInmatesResponse
            ' Invoke maps the array entries to SOAP parameters by position, so their order must
            ' match the method's parameters.
            Dim results() As Object = Me.Invoke("GetInmates", New Object() {Request, TokenCredentials})
            ' results(0) holds the deserialized return value. A SOAP fault from the service is
            ' thrown by Invoke as an exception and never reaches this cast.
            Return CType(results(0),TelteDorGetInmatesResponse)
        End Function
    End Class
End Namespace
