' Calls five operations of the phone-time service: bulk account sync, single account update,
' balance inquiry, debit purchase and debit refund. Every call takes an AuthObject as its first
' argument and returns ResponseObject data: a single object or, for the sync, an array. The
' methods add nothing of their own; each passes its arguments in declared order to the inherited
' Invoke and casts the first result.
Option Strict Off
Option Explicit On

' Client of the phone-time web service that TelmatePhoneServiceWrapper calls, in the form the proxy
' generator (SoapHttpClientProtocol) gives it. ServiceWrappers sets Url from TelmateDebitWSEndpoint.

Namespace TelmatePhoneInterfaceWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RalsaviaPhoneWsServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RalsaviaPhoneWsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This default Url lasts only until the caller assigns its own after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost/RalsaviaPhoneWsService.asmx"
        End Sub
        
        ''' <summary>
        ''' Uses document literal wrapped style: the arguments become child elements of a
        ''' SynchronizeAccounts wrapper, named after the parameters. The first attribute value is
        ''' sent as the SOAPAction header, so renaming a parameter or changing this value changes
        ''' the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SynchronizeAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynchronizeAccounts(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject()) As ResponseObject()
            ' Invoke looks up these SOAP settings by the name string, which must match the
            ' function name. The argument order must match the parameter order.
            Dim results() As Object = Me.Invoke("SynchronizeAccounts", New Object() {AuthObject, EntityObject})
            Return CType(results(0),ResponseObject())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject) As ResponseObject
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {AuthObject, EntityObject})
            Return CType(results(0),ResponseObject)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitInquiry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInquiry(ByVal AuthObject As AuthObject, ByVal ResidentID As String) As ResponseObject
            ' Sends only the login and the resident id as a string.
            Dim results() As Object = Me.Invoke("DebitInquiry", New Object() {AuthObject, ResidentID})
            Return CType(results(0),ResponseObject)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitPurchase(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As ResponseObject
            ' AmountInCents and TransactionID are Integers, so an amount must already be in whole
            ' units before the call. For example, 12.50 in cents goes out as 1250.
            Dim results() As Object = Me.Invoke("DebitPurchase", New Object() {AuthObject, ResidentID, AmountInCents, TransactionID})
            Return CType(results(0),ResponseObject)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitRefund(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal InterfaceTransactionID As Integer) As ResponseObject
            ' The refund names a transaction by InterfaceTransactionID. Nothing here links it to
            ' the TransactionID of an earlier DebitPurchase.
            Dim results() As Object = Me.Invoke("DebitRefund", New Object() {AuthObject, ResidentID, InterfaceTransactionID})
            Return CType(results(0),ResponseObject)
        End Function
    End Class
End Namespace
