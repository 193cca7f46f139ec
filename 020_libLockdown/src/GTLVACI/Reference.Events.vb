' Declares the handler signatures for completion of the asynchronous calls of this inmate-account
' web reference, one delegate per operation. A separate namespace below holds one more for the
' active-list call. Each delegate takes the sender and an argument type specific to its operation.
' Because of that typing, a handler written for one operation cannot be attached to another's
' completion.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace GTLVACI
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AddInmateCompletedEventHandler(ByVal sender As Object, ByVal e As AddInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ReleaseInmateCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ReleaseInmateWithFundsCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseInmateWithFundsCompletedEventArgs)
    
    ''' <summary>
    ''' ChangeRid follows the same shape as the other operations: a sender, then arguments typed to
    ''' this one call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ChangeRidCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeRidCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub TransferInmateCompletedEventHandler(ByVal sender As Object, ByVal e As TransferInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ChangeInmateCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeInmateCompletedEventArgs)
    
    ''' <summary>
    ''' A handler of this shape receives the finished UpdatePhone call's arguments, not those of the
    ''' deposit or info calls declared nearby.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdatePhoneCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePhoneCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub InmateDepositCompletedEventHandler(ByVal sender As Object, ByVal e As InmateDepositCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmInfoCompletedEventArgs)
End Namespace

Namespace HDIJMSInterface
    
    ''' <summary>
    ''' Lives in HDIJMSInterface rather than GTLVACI, so code using it must import or qualify that
    ''' namespace separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetActiveListCompletedEventHandler(ByVal sender As Object, ByVal e As GetActiveListCompletedEventArgs)
End Namespace
