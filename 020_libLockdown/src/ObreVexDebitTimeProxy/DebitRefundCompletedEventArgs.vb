' Carries the outcome of an asynchronous refund call, with the base class holding the error,
' cancellation flag and caller state, and Result unpacking the stored results array.
Option Strict On
Option Explicit On


Namespace ObreVexDebitTimeProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DebitRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ObreVexResponseObject
            Get
                ' Throws if the call failed or was cancelled, so the array is read only after
                ' success.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is read; a non-matching type makes CType throw.
                Return CType(Me.results(0),ObreVexResponseObject)
            End Get
        End Property
    End Class
    
End Namespace
