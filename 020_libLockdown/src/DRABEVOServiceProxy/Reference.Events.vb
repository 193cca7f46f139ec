' Each of the five delegates is the handler type for the completion event of one asynchronous call
' of the PIN service client: refund, info, post transaction, create inmate and update inmate. A
' handler receives the client as sender and an event-args object holding that call's outcome. No
' other call of the service has a typed completion handler here.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace DRABEVOServiceProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PinServiceGetRefundCompletedEventHandler(ByVal sender As Object, ByVal e As PinServiceGetRefundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PinServiceGetInfoCompletedEventHandler(ByVal sender As Object, ByVal e As PinServiceGetInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PinServicePostTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As PinServicePostTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PinServiceCreateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As PinServiceCreateInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PinServiceUpdateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As PinServiceUpdateInmateCompletedEventArgs)
End Namespace
