' Declares the completion handler types of the remote booking kiosk service's asynchronous calls,
' one delegate per operation. Each handler gets the proxy as sender and the outcome of the
' finished call in e, typed per operation.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace RemoteBookingKioskService
    
    ''' <summary>
    ''' Because e is typed per operation, a handler written for one call's completion cannot be
    ''' attached to another call's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RemoteBookingKioskDepositCompletedEventHandler(ByVal sender As Object, ByVal e As RemoteBookingKioskDepositCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub EnableKioskCompletedEventHandler(ByVal sender As Object, ByVal e As EnableKioskCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DisableKioskCompletedEventHandler(ByVal sender As Object, ByVal e As DisableKioskCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub KioskRunningCompletedEventHandler(ByVal sender As Object, ByVal e As KioskRunningCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub FoundBillAcceptorCompletedEventHandler(ByVal sender As Object, ByVal e As FoundBillAcceptorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub FoundCoinAcceptorCompletedEventHandler(ByVal sender As Object, ByVal e As FoundCoinAcceptorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub IsNewCreditCompletedEventHandler(ByVal sender As Object, ByVal e As IsNewCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub KioskServiceNameCompletedEventHandler(ByVal sender As Object, ByVal e As KioskServiceNameCompletedEventArgs)
    
    ''' <summary>
    ''' KillService is the one operation here whose handler takes plain AsyncCompletedEventArgs, so
    ''' its handler learns only of the error, the cancellation and the user state, and gets no reply
    ''' value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub KillServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetAcceptorSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAcceptorSettingsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub EmailConnectorCheckCompletedEventHandler(ByVal sender As Object, ByVal e As EmailConnectorCheckCompletedEventArgs)
End Namespace
