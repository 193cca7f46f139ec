' Declares the completion handler types for the asynchronous forms of the Renmeren PIN operations:
' change, balance read and update, info, add, update, list, delete and release.
' RenmerenDebitTimeRealTimeIO calls the synchronous forms of the balance, info, add, update and
' release operations through IRenmerenDebitTimeService, waits for each reply, and attaches none of
' these handlers.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace RenmerenDebitTimeProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenChangePinCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenChangePinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenGetPinDebitBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenGetPinDebitBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenGetPinInfoCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenGetPinInfoCompletedEventArgs)
    
    ''' <summary>
    ''' The synchronous form of this balance update is the one ExecuteTransaction calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenUpdatePinDebitBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenUpdatePinDebitBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenUpdatePinCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenUpdatePinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenAddPinCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenAddPinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenGetPinListCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenGetPinListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenDeletePinCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenDeletePinCompletedEventArgs)
    
    ''' <summary>
    ''' The synchronous release reply carries OldBalance and UpdatedBalance, and the real-time class
    ''' bills their difference back to the resident as a refund.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RenmerenReleasePinCompletedEventHandler(ByVal sender As Object, ByVal e As RenmerenReleasePinCompletedEventArgs)
End Namespace
