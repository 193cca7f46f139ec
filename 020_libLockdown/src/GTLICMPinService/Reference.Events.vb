' Declares twelve delegate types, one for each asynchronous service operation. Each takes the
' sender as Object and an event-argument class of its own, so a handler written for one operation
' cannot be attached to another.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace GTLICMPinService
    
    ''' <summary>
    ''' The GeneratedCode attribute marks each declaration as tool output, which code analysis tools
    ''' recognise. The three account-add delegates differ only in their argument type, so a handler
    ''' written for the base call will not bind to the V2 or V3 completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountAddCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountAddV2CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountAddV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountAddV3CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountAddV3CompletedEventArgs)
    
    ''' <summary>
    ''' Account modify follows the same pattern as add: each version has its own delegate and its
    ''' own argument class, so handlers are written per version.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountModifyCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountModifyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountModifyV2CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountModifyV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateAccountModifyV3CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateAccountModifyV3CompletedEventArgs)
    
    ''' <summary>
    ''' The PIN update family repeats the pattern. A handler for the V3 call must take the V3
    ''' argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateUpdatePinCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateUpdatePinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateUpdatePinV2CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateUpdatePinV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateUpdatePinV3CompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateUpdatePinV3CompletedEventArgs)
    
    ''' <summary>
    ''' Get-info, deposit and refund each exist in one version only, so a single delegate apiece
    ''' covers their completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateGetInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateGetInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateDepositCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateDepositCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ICMServiceInmateRefundCompletedEventHandler(ByVal sender As Object, ByVal e As ICMServiceInmateRefundCompletedEventArgs)
End Namespace
