' Each asynchronous operation of the web reference has a handler delegate, and most also have an
' argument class that carries the finished call's outcome to that handler. Each argument object is
' built from the call's results array, its exception, a cancelled flag and the caller's user
' state. A handler should check Error or Cancelled first, because Result throws in either case
' before it touches the results. Several operations share one response type, so the argument class
' name does not always predict what Result returns.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace CalbemexProxy
    
    ''' <summary>
    ''' A handler receives the sender and the CreateAccount completion data. The signature fixes the
    ''' argument type, so a handler written for another operation cannot be attached to this event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CreateAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the operation's return values in order; only element 0 is ever read, as the
        ''' response object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend means only code in this assembly can construct the arguments; outside callers
        ''' only receive them through the event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, so later writes to that array by its creator are
            ' visible through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is the typed response of the completed call, read from the stored array each time
        ''' it is accessed.
        ''' </summary>
        Public ReadOnly Property Result() As CreateAccountResponse1
            Get
                ' Throws before any cast, so a failed call never yields a partial response. It
                ' raises a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when the call was cancelled.
                Me.RaiseExceptionIfNecessary
                ' CType passes Nothing through as Nothing and throws InvalidCastException when
                ' element 0 is some other type. An empty array fails here with an index error, and
                ' a Nothing array fails with a null-reference error.
                Return CType(Me.results(0),CreateAccountResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' CreateAccount2 completes with the same CreateAccountResponse1 type as CreateAccount, so one
    ''' piece of result handling can serve both, though the delegates and argument classes stay
    ''' distinct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateAccount2CompletedEventHandler(ByVal sender As Object, ByVal e As CreateAccount2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateAccount2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same checks as the CreateAccount Result: a stored exception or cancellation is raised
        ''' first, then element 0 is cast.
        ''' </summary>
        Public ReadOnly Property Result() As CreateAccountResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateAccountResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' UpdateAccount resolves to UpdateAccountInformationResponse1, not to a type named after the
    ''' operation itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' An UpdateAccount handler reading this after a failure gets the wrapped exception, never
        ''' a default response.
        ''' </summary>
        Public ReadOnly Property Result() As UpdateAccountInformationResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateAccountInformationResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Mirrors UpdateAccount: it has its own delegate and argument class but returns the same
    ''' UpdateAccountInformationResponse1 type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateAccount2CompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAccount2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateAccount2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UpdateAccountInformationResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateAccountInformationResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ActivateAccount follows the same pattern: one delegate plus an argument class whose Result
    ''' unwraps ActivateAccountResponse1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ActivateAccountCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ActivateAccountResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ActivateAccountResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The UpdatePIN operation completes with UpdateAccountPINResponse1, so the operation name and
    ''' the response name differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdatePINCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePINCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdatePINCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UpdateAccountPINResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateAccountPINResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ReleaseAccount completion data carries ReleaseAccountResponse1 in element 0 of the same
    ''' results array layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ReleaseAccountCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReleaseAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReleaseAccountResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReleaseAccountResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ApplyPayment handlers get ApplyPaymentResponse1 from Result; check Error first, since Result
    ''' throws when the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ApplyPaymentCompletedEventHandler(ByVal sender As Object, ByVal e As ApplyPaymentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ApplyPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApplyPaymentResponse1
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApplyPaymentResponse1)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' CreditAccount handlers take the sender and a CreditAccountCompletedEventArgs, the type the
    ''' event passes when that call finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreditAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CreditAccountCompletedEventArgs)
    
    ''' <summary>
    ''' GetAccountInformation handlers follow the same two-parameter shape: the sender plus that
    ''' operation's completion arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetAccountInformationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAccountInformationCompletedEventArgs)
End Namespace
