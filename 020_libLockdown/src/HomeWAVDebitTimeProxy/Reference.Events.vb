' Declares completion handler signatures for the five asynchronous calls of this debit-time web
' reference, and the argument type for the refund completion. That argument object keeps the raw
' result array alongside the base class's error, cancellation and user-state data. Reading Result
' rethrows a stored failure or cancellation before casting the first element to the response type.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace HomeWAVDebitTimeProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SynchronizeAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As DebitInquiryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As DebitPurchaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitRefundCompletedEventHandler(ByVal sender As Object, ByVal e As DebitRefundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DebitRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference; element 0 is the refund response.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomeWAVResponseObject
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, so Result is readable
                ' only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),HomeWAVResponseObject)
            End Get
        End Property
    End Class
End Namespace
