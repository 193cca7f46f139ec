' InmateInterface talks to the service over SOAP and HTTP. Each public method packs its arguments,
' in order, into an object array, and Invoke sends them as the wrapped request named in that
' method's SoapDocumentMethod attribute. Where a method returns a value, it takes element 0 of the
' reply array as the result. Every call sends the same UserID and UserKey pair before its payload.
' Calls share only the Url and connection settings inherited from SoapHttpClientProtocol. Each
' call blocks until the reply arrives, and a SOAP fault or HTTP failure comes back as an exception
' from Invoke.
Option Strict Off
Option Explicit On

' Client of the Cysaria inmate web service that CysariaWSInterface calls, in the form the proxy
' generator (SoapHttpClientProtocol) gives it. The caller sets Url from its settings.

Namespace CysariaInmateService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InmateInterfaceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class InmateInterface
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This default address is the local machine, so Url must be replaced before any call,
            ' or every request goes to this computer.
            Me.Url = "http://localhost/InmateInterface.asmx"
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FullSync", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FullSync(ByVal UserID As String, ByVal UserKey As String, ByVal Inmates As VendorInmate()) As LoadResponse()
            ' Invoke matches the array to the web method's parameters by position, so the order
            ' here must follow the parameter list above.
            Dim results() As Object = Me.Invoke("FullSync", New Object() {UserID, UserKey, Inmates})
            Return CType(results(0),LoadResponse())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadWithResponse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadWithResponse(ByVal UserID As String, ByVal UserKey As String, ByVal Inmates As VendorInmate()) As LoadResponse()
            ' FullSync and LoadWithResponse take and return the same types. They differ only in
            ' the SOAP action the service dispatches on.
            Dim results() As Object = Me.Invoke("LoadWithResponse", New Object() {UserID, UserKey, Inmates})
            Return CType(results(0),LoadResponse())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Exists", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Exists(ByVal UserID As String, ByVal UserKey As String, ByVal InmateID As String) As Integer
            Dim results() As Object = Me.Invoke("Exists", New Object() {UserID, UserKey, InmateID})
            Return CType(results(0),Integer)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Update(ByVal UserID As String, ByVal UserKey As String, ByVal Inmate As VendorInmate)
            ' Update returns nothing, so an exception from Invoke is the only sign that the call
            ' failed.
            Me.Invoke("Update", New Object() {UserID, UserKey, Inmate})
        End Sub
    End Class
End Namespace
