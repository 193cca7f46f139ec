Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace eForceServiceClient
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateReportCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateReportCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetMugCompletedEventHandler(ByVal sender As Object, ByVal e As GetMugCompletedEventArgs)
End Namespace
