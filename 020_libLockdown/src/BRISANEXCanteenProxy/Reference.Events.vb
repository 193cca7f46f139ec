Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace BRISANEXCanteenProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetWeeklySpendingLimitCompletedEventHandler(ByVal sender As Object, ByVal e As GetWeeklySpendingLimitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PostCanteenSaleCompletedEventHandler(ByVal sender As Object, ByVal e As PostCanteenSaleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PostCanteenRefundCompletedEventHandler(ByVal sender As Object, ByVal e As PostCanteenRefundCompletedEventArgs)
End Namespace
