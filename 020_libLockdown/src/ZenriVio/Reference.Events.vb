' Declares the delegate types for the completion events of the ZenriVio proxy's asynchronous
' calls, one per web method. Each delegate takes the sender and that method's own event-args type.
' The methods come in pairs, a plain one and one with a 2 suffix, and each member of a pair has a
' separate delegate and args type. The calls cover creating and updating an inmate, reading info,
' status and balance, setting status, adding debit time, and refunds.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace ZenriVio
    
    ''' <summary>
    ''' CreateInmate and CreateInmate2 finish through separate events, so code that may call either
    ''' needs a handler attached to each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As CreateInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateInmate2CompletedEventHandler(ByVal sender As Object, ByVal e As CreateInmate2CompletedEventArgs)
    
    ''' <summary>
    ''' The update calls follow the same split: UpdateInmate and UpdateInmate2 each have a delegate
    ''' of their own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateInmate2CompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInmate2CompletedEventArgs)
    
    ''' <summary>
    ''' The info, status and balance reads deliver their reply through e, since the asynchronous
    ''' call returns as soon as it is started.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateInfo2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateInfo2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateStatus2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateStatus2CompletedEventArgs)
    
    ''' <summary>
    ''' For SetInmateStatus and its 2 form, the handler is where the caller learns the outcome of
    ''' the change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetInmateStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SetInmateStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetInmateStatus2CompletedEventHandler(ByVal sender As Object, ByVal e As SetInmateStatus2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetInmateBalance2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInmateBalance2CompletedEventArgs)
    
    ''' <summary>
    ''' AddDebitTime and AddDebitTime2 keep separate args types, so a handler matches only one form
    ''' unless it declares e with a wider type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AddDebitTimeCompletedEventHandler(ByVal sender As Object, ByVal e As AddDebitTimeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AddDebitTime2CompletedEventHandler(ByVal sender As Object, ByVal e As AddDebitTime2CompletedEventArgs)
    
    ''' <summary>
    ''' The refund calls end the list. As with every delegate here, the sender is typed Object, so a
    ''' handler needs a cast to reach the proxy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RefundInmateCompletedEventHandler(ByVal sender As Object, ByVal e As RefundInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub RefundInmate2CompletedEventHandler(ByVal sender As Object, ByVal e As RefundInmate2CompletedEventArgs)
End Namespace
