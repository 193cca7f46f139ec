' Declares the completion delegates for the asynchronous operations of the OMS accounting web
' service proxy. Each takes the sender and the CompletedEventArgs type made for that one
' operation. In the event-based pattern these System.Web.Services proxies use, those arguments
' carry Error and Cancelled, and reading the result while Error is set raises that error. Handlers
' therefore test Error before reading the result.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace OMSAccountingService
    
    ''' <summary>
    ''' The plain, WithAddress, WithDepfrom, ByPin and ByPCP forms of postInmateTransaction each
    ''' have their own delegate and argument type. A handler written for one form cannot be attached
    ''' to another form's event, even when their results look alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionWithAddressCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionWithAddressCompletedEventArgs)
    
    ''' <summary>
    ''' updateAccountBalance and updateAccountBalance2 are separate operations with separate
    ''' delegates. Switching a caller from one to the other means changing both the Async call and
    ''' the handler's parameter type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub updateAccountBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As updateAccountBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getAllAccountBalancesCompletedEventHandler(ByVal sender As Object, ByVal e As getAllAccountBalancesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPinCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPinCompletedEventArgs)
    
    ''' <summary>
    ''' The settings lookup by PIN has its own delegate beside getAccountSettings, so each keeps its
    ''' own handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getAccountSettingsByPinCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountSettingsByPinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub updateAccountBalance2CompletedEventHandler(ByVal sender As Object, ByVal e As updateAccountBalance2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPinWithAddressCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPinWithAddressCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getAccountSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountSettingsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPCPWithDepfromCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPCPWithDepfromCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPCPWithAddressCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPCPWithAddressCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionWithDepfromCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionWithDepfromCompletedEventArgs)
    
    ''' <summary>
    ''' Completion of a status query; like the others, its result is only valid when the arguments
    ''' report no error and no cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getTransactionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getTransactionStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPinWithDepfromCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPinWithDepfromCompletedEventArgs)
    
    ''' <summary>
    ''' The history result arrives only through these arguments, after the Async call has returned
    ''' to its caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getAccountHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountHistoryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionByPCPCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionByPCPCompletedEventArgs)
    
    ''' <summary>
    ''' Raised for the plain postInmateTransaction operation only; the ByPCP, ByPin and address or
    ''' deposit variants raise their own events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub postInmateTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As postInmateTransactionCompletedEventArgs)
End Namespace
