' Declares completion-callback delegates for five asynchronous web service operations, in the
' event-based style of System.Web.Services proxies. When an async call finishes, its handler gets
' the sender as Object and an args object for that operation.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CTIDebitTimeService
    
    ''' <summary>
    ''' ComAppDebitTimeProxy declares a delegate with this same name. The namespaces make them
    ''' different types, each bound to its own namespace's args type, so a handler cannot be used
    ''' for both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DebitInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As DebitInquiryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DebitPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As DebitPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DebitRefundCompletedEventHandler(ByVal sender As Object, ByVal e As DebitRefundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub SynchronizeAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub UpdateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountCompletedEventArgs)
    
End Namespace
