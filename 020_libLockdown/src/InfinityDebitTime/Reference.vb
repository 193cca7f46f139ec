' Each method packs its arguments into an Object array in declared order and passes it to Invoke
' with the operation name. Invoke sends one synchronous SOAP request and returns the decoded
' results. The first result element is the return value, cast to DebitAccount. A Nothing result
' casts to Nothing, which InfinityDebit and the resident export treat as no response. SOAP faults
' and transport errors come out of Invoke as exceptions, never as a DebitAccount.
Option Strict Off
Option Explicit On

' Client of the Infinity debit-time web service that InfinityPhoneServiceWrapper calls, in the form the
' proxy generator (SoapHttpClientProtocol) gives it. ServiceWrappers sets Url from InfinityDebitTimeEndpoint.

Namespace InfinityDebitTime
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProcessorSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Processor
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The Url set here is a placeholder, since requests go wherever Url points when Invoke
        ''' runs.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost/Processor.asmx"
        End Sub
        
        ''' <summary>
        ''' The SoapAction URI, the namespaces and the wrapped literal style fix the element names
        ''' on the wire, so they must match the service's definition of each operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAccount(ByVal Authentication As Authentication, ByVal ResidentInfo As ResidentInfo) As DebitAccount
            ' The array order must follow the parameter order, because Invoke maps elements to
            ' message parts by position.
            Dim results() As Object = Me.Invoke("GetAccount", New Object() {Authentication, ResidentInfo})
            ' Index 0 is the return value, and none of these operations has out parameters, so
            ' nothing else is read.
            Return CType(results(0),DebitAccount)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PurchaseDebitTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurchaseDebitTime(ByVal Authentication As Authentication, ByVal ResidentInfo As ResidentInfo, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As DebitAccount
            Dim results() As Object = Me.Invoke("PurchaseDebitTime", New Object() {Authentication, ResidentInfo, AmountInCents, TransactionID})
            Return CType(results(0),DebitAccount)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RefundDebitTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefundDebitTime(ByVal Authentication As Authentication, ByVal ResidentInfo As ResidentInfo, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As DebitAccount
            ' Same message shape as PurchaseDebitTime; InfinityDebit.GetRefund passes the whole
            ' balance it read just before.
            Dim results() As Object = Me.Invoke("RefundDebitTime", New Object() {Authentication, ResidentInfo, AmountInCents, TransactionID})
            Return CType(results(0),DebitAccount)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAccount(ByVal Authentication As Authentication, ByVal ResidentInfo As ResidentInfo) As DebitAccount
            ' Called once for each active resident by InfinityDebitTimeResidentExport.
            Dim results() As Object = Me.Invoke("UpdateAccount", New Object() {Authentication, ResidentInfo})
            Return CType(results(0),DebitAccount)
        End Function
    End Class
End Namespace
