' Client for the single GetHttpStream operation. The constructor fixes a default endpoint. The
' method sends a token, a target address and an AnswerComponents object as one wrapped
' document-literal SOAP request, blocks until the reply arrives, and returns its string.
Option Strict Off
Option Explicit On

' Client of the GenericProxy web service that GenericProxyWrapper calls, in the form the proxy generator
' (SoapHttpClientProtocol) gives it. ServiceWrappers.GetGenericProxyWrapper sets Url from its endpoint.

Namespace GenericProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GenericProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GenericProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This is a default only: setting Url after construction sends calls elsewhere.
            Me.Url = "https://payments.example/services/GenericProxy.asmx"
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetHttpStream", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHttpStream(ByVal Token As String, ByVal URL As String, ByVal TokenCredentials As AnswerComponents) As String
            ' Invoke returns the reply's values in order, with the return value first; a SOAP
            ' fault surfaces as an exception here.
            Dim results() As Object = Me.Invoke("GetHttpStream", New Object() {Token, URL, TokenCredentials})
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
