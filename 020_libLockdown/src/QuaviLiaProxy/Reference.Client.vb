' Calls the QuaviLia proxy web service over SOAP. Each public function puts its arguments, in the
' order they are declared, into an object array. It passes that array and the operation name to
' SoapHttpClientProtocol.Invoke, which sends a wrapped, literal document request and returns the
' response's elements. The function casts the first element to its declared return type. Every
' operation takes a proxy token, an endpoint and an Auth first, and AnswerComponents last. Calls
' block until the reply arrives, and a SOAP fault or transport error comes out as an exception
' from Invoke.
Option Strict Off
Option Explicit On

' Client of the QuaviLiaProxy web service, in the form the proxy generator (SoapHttpClientProtocol)
' gives it, with the operations of IQuaviLiaService. ServiceWrappers.GetQuaviLiaService sets Url.

Namespace QuaviLiaProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QuaviLiaProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class QuaviLiaProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This address is only the default. Invoke posts to whatever Url holds when a call is
            ' made, so a caller that assigns Url after construction overrides it.
            Me.Url = "https://payments.example/services/QuaviLiaProxy.asmx"
        End Sub
        
        ''' <summary>
        ''' With the wrapped parameter style, the .NET parameter names become the XML element names
        ''' in the request, so renaming a parameter here changes what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal authAttempt As Auth, ByVal acct As Account, ByVal TokenCredentials As AnswerComponents) As AccountResponse
            ' Invoke looks up the operation by this string among this class's methods, so it must
            ' equal the method name exactly. The array must list the arguments in the order of the
            ' method's parameters.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {ProxySecurityToken, Endpoint, authAttempt, acct, TokenCredentials})
            Return CType(results(0),AccountResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SyncronizeAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncronizeAccounts(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal authAttempt As Auth, ByVal accts As Account(), ByVal TokenCredentials As AnswerComponents) As AccountResponse()
            ' The operation name keeps the spelling SyncronizeAccounts because it must match the
            ' method and its SOAP action. QuaviLiaServiceWrapper.SynchronizeAccounts does not call
            ' it and sends each account through UpdateAccount instead.
            Dim results() As Object = Me.Invoke("SyncronizeAccounts", New Object() {ProxySecurityToken, Endpoint, authAttempt, accts, TokenCredentials})
            Return CType(results(0),AccountResponse())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitInquiry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInquiry(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal authAttempt As Auth, ByVal ResidentID As String, ByVal TokenCredentials As AnswerComponents) As AccountResponse
            ' Besides the common arguments, the inquiry sends only the resident ID and expects a
            ' single AccountResponse back.
            Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {ProxySecurityToken, Endpoint, authAttempt, ResidentID, TokenCredentials})
            Return CType(results(0),AccountResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitPurchase(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal authAttempt As Auth, ByVal ResidentID As String, ByVal Amount As Integer, ByVal TransactionId As Integer, ByVal TokenCredentials As AnswerComponents) As AccountResponse
            Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {ProxySecurityToken, Endpoint, authAttempt, ResidentID, Amount, TransactionId, TokenCredentials})
            Return CType(results(0),AccountResponse)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RefundDebit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefundDebit(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal authAttempt As Auth, ByVal ResidentID As String, ByVal TransactionId As Integer, ByVal TokenCredentials As AnswerComponents) As AccountResponse
            ' Unlike DebitPurchase, the refund names the transaction by TransactionId and sends no
            ' amount.
            Dim results() As Object = Me.Invoke("RefundDebit", New Object() {ProxySecurityToken, Endpoint, authAttempt, ResidentID, TransactionId, TokenCredentials})
            Return CType(results(0),AccountResponse)
        End Function
    End Class
End Namespace
