' Declares one completion-callback signature for each kiosk-manager operation: account
' transactions, account ID, status and name changes, refund, deposit, opening, reading and closing
' an account, and PIN change. Each takes the object that raised the completion and that
' operation's own completion arguments. A caller attaches a method with the matching signature to
' the matching completion event. Option Strict Off lets this file use implicit narrowing
' conversions and late binding, while Option Explicit On still requires every variable to be
' declared.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace LANVAVIO
    
    ''' <summary>
    ''' GeneratedCodeAttribute marks each delegate as tool output, so code-analysis tools can pass
    ''' over it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetAccountTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAccountTransactionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountIdCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountIdCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountStatusCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountStatusCompletedEventArgs)
    
    ''' <summary>
    ''' The e parameter's type differs per operation, so a refund handler reads refund results
    ''' without casting from a general argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RefundAccountCompletedEventHandler(ByVal sender As Object, ByVal e As RefundAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountNameCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountNameCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DepositAccountCompletedEventHandler(ByVal sender As Object, ByVal e As DepositAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub OpenAccountCompletedEventHandler(ByVal sender As Object, ByVal e As OpenAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetAccountCompletedEventHandler(ByVal sender As Object, ByVal e As GetAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CloseAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CloseAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PINChangeCompletedEventHandler(ByVal sender As Object, ByVal e As PINChangeCompletedEventArgs)
End Namespace
