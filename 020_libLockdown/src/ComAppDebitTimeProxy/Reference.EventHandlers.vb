' Declares completion-callback delegates for six asynchronous web service operations, in the
' event-based style of System.Web.Services proxies. Once an async call finishes, its handler gets
' the sender as Object and an args object specific to that operation.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ComAppDebitTimeProxy
    
    ''' <summary>
    ''' CollectPurchase has a handler only in this namespace. The other five share their names with
    ''' delegates in CTIDebitTimeService, but they are distinct types bound to different args types,
    ''' so handlers cannot be moved between the two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CollectPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As CollectPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As DebitInquiryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As DebitPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitRefundCompletedEventHandler(ByVal sender As Object, ByVal e As DebitRefundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SynchronizeAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountCompletedEventArgs)
    
End Namespace
