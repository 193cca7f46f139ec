' Gives each asynchronous operation of the Reliance inmate service a completion handler type and
' an argument type that carries the reply back to the caller. When a call finishes, the argument
' object is built from the reply array, the error if any, the cancellation flag and the caller's
' user state, and is then passed to a handler of the matching delegate. Reading Result first
' rethrows a stored error or cancellation and only then casts slot 0 of the reply array to that
' operation's reply type, so a handler has to check Error and Cancelled, or be ready to catch,
' before it touches Result.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace RelianceDebitTimeService
    
    ''' <summary>
    ''' A handler of this shape gets the proxy as sender and the finished AddInmate call in e; the
    ''' argument type, not the delegate, decides what the handler can read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AddInmateCompletedEventHandler(ByVal sender As Object, ByVal e As AddInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values of the call; slot 0 holds the reply object, and the array reference is
        ''' kept as given, neither copied nor checked.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments; exception and cancelled
        ''' go to the base class, which decides whether Result may be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As addInmateResult
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException that wraps the
                ' stored error when one was set, and an InvalidOperationException when the call
                ' was cancelled, so a failed call never reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' The cast needs slot 0 to hold an addInmateResult or Nothing: Nothing comes back
                ' as Nothing, another type throws InvalidCastException, and a Nothing or empty
                ' array throws before the cast is reached.
                Return CType(Me.results(0),addInmateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreditInmateFundsCompletedEventHandler(ByVal sender As Object, ByVal e As CreditInmateFundsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreditInmateFundsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Credit, debit, delete and update all reply with inmateOperationResult, so the handlers
        ''' of those four calls can share code that reads resultOk, resultMessage and currentAmount.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As inmateOperationResult
            Get
                ' Same guard as the add call: a cancelled or failed credit throws here, before any
                ' cast of the reply array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),inmateOperationResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DebitInmateFundsCompletedEventHandler(ByVal sender As Object, ByVal e As DebitInmateFundsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DebitInmateFundsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As inmateOperationResult
            Get
                ' For a debit, an error raised by the call surfaces here as the InnerException of
                ' the TargetInvocationException, so a caller that catches it has to unwrap it to
                ' reach the service's own message.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),inmateOperationResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DeleteInmateCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeleteInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Delete gets the same reply type as the fund calls, so its result also has a
        ''' currentAmount member, which a handler can leave unread.
        ''' </summary>
        Public ReadOnly Property Result() As inmateOperationResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),inmateOperationResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ListActivityCompletedEventHandler(ByVal sender As Object, ByVal e As ListActivityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ListActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' ListActivity's reply is activityListResult, which declares only resultOk and
        ''' resultMessage, so there is no amount to read from it.
        ''' </summary>
        Public ReadOnly Property Result() As activityListResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),activityListResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SyncInmatesCompletedEventHandler(ByVal sender As Object, ByVal e As SyncInmatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SyncInmatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' SyncInmates is the one call here whose reply type is wsRelianceSyncInmateResult, with a
        ''' ResultCodes value in place of a Boolean and a ReleasedInmates array that may be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As wsRelianceSyncInmateResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsRelianceSyncInmateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ReadInmateCompletedEventHandler(ByVal sender As Object, ByVal e As ReadInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ReadInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' readInmateResult has the same members as inmateOperationResult, but the two are distinct
        ''' types, so this cast throws InvalidCastException if slot 0 holds an
        ''' inmateOperationResult.
        ''' </summary>
        Public ReadOnly Property Result() As readInmateResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),readInmateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateInmateCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInmateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Update shares inmateOperationResult with credit, debit and delete; the state object
        ''' passed when the call was made comes back in UserState, which lets one handler tell
        ''' concurrent updates apart.
        ''' </summary>
        Public ReadOnly Property Result() As inmateOperationResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),inmateOperationResult)
            End Get
        End Property
    End Class
End Namespace
