' Declares the completion-callback signatures of the Legacy Inmate service's asynchronous calls.
' They cover funding and refunding a debit account, reading its balance and purchase detail,
' reading resident info, and creating, funding and reading prepaid accounts. LegacyInmatePhones
' makes the add-funds, balance and refund calls synchronously through ILegacyInmateService, so it
' attaches none of these handlers. Option Strict Off permits implicit narrowing and late binding
' in this file.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace LegacyInmateProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyAddFundInmateDebitAcctCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyAddFundInmateDebitAcctCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyAddFundPrepaidAcctCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyAddFundPrepaidAcctCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyCreateNewPrepaidAcctCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyCreateNewPrepaidAcctCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyGetDebitAcctPurchaseDetailCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyGetDebitAcctPurchaseDetailCompletedEventArgs)
    
    ''' <summary>
    ''' Completion of the balance call. DebitInquiry makes this call synchronously, accepts only
    ''' auth code 000, and scales the dollar balance to cents, so 12.34 becomes 1234.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyGetInmateDebitAcctBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyGetInmateDebitAcctBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyGetInmateInfoCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyGetInmateInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyGetPrepaidAcctInfoCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyGetPrepaidAcctInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyGetPrepaidAcctPurchaseDetailCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyGetPrepaidAcctPurchaseDetailCompletedEventArgs)
    
    ''' <summary>
    ''' Completion of the refund call. GetRefund makes it inside a database transaction after
    ''' billing, sending the cents balance as dollars, so 1250 cents goes out as 12.5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub LegacyRefundInmateDebitAcctCompletedEventHandler(ByVal sender As Object, ByVal e As LegacyRefundInmateDebitAcctCompletedEventArgs)
End Namespace
