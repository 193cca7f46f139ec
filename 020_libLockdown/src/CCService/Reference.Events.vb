' Carries the outcomes of the CCService web reference's asynchronous calls to the code that
' handles their completion events. Each operation has a delegate taking a sender and a matching
' event-argument class. Each argument class wraps the Object array the finished call produced,
' alongside the error, cancelled flag and caller state kept by AsyncCompletedEventArgs. Reading
' Result first calls RaiseExceptionIfNecessary, so a failed or cancelled call surfaces as an
' exception at that point; only then is element 0 of the array cast to the operation's return
' type. Only the first array element is ever read, and no class copies or validates the array.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace CCService
    
    ''' <summary>
    ''' Handler type for the GetTransactionsApprovedArgentNonACHCustomersBetweenDates completion. A
    ''' method attached to that event must take an Object sender and exactly this operation's
    ''' argument class, which is why every operation below gets its own delegate and argument pair
    ''' even where their shapes match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw output of the finished call. Only element 0 is ever read, and the array is held by
        ''' reference, so nothing in this class copies or checks it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments. The exception, cancelled
        ''' flag and caller state are not kept here; they are handed to AsyncCompletedEventArgs,
        ''' which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is where a failed call turns into an exception. A handler that wants to
        ''' branch on failure without a Try block reads e.Error and e.Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. In either case the cast below
                ' never runs.
                Me.RaiseExceptionIfNecessary
                ' The cast passes through whatever element 0 holds. Nothing stays Nothing, and a
                ' For Each over Nothing throws NullReferenceException, so test for it before
                ' looping.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsApprovedForCustomerID completion. Through relaxed delegate
    ''' conversion, a VB handler declared with a wider AsyncCompletedEventArgs parameter can also
    ''' bind, but it must then cast e back to this class to read Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedForCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Assigned once in the constructor and never changed afterwards, so every read of Result
        ''' sees the same array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' MyBase.New has to be the first statement of a VB constructor. It records the error,
            ' cancellation and state before the array is stored.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' If element 0 holds anything other than a wsATMTransaction array, CType throws
                ' InvalidCastException rather than returning Nothing.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedForCustomerIDBetweenDates. Its Result has the
    ''' same wsATMTransaction array type as the ID-only variant above, so consumers of both can
    ''' share the code that runs after Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed as Object elements because the array is built without knowing the result type;
        ''' only the Result getter applies that type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the caller's array itself, so later writes to that array by its creator would
            ' show through Result.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' This check runs on every read and caches neither a value nor the exception, so
                ' reading Result twice on a failed call throws twice.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsFailed completion event. Its sender parameter is typed
    ''' Object, so a handler that needs the raising object must cast it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsFailedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsFailedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result indexes this array without checking its length, so a zero-length array here, with
        ''' no error or cancellation recorded, would make Result throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No validation happens at construction. A bad results array only shows up when Result
            ' is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned array is the stored one, not a copy. Sorting or editing it in a
                ' handler changes what any later read of Result on this same object returns.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsFailedBetweenDates. The handler receives this
    ''' specific argument type, so reading Result needs no cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsFailedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsFailedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, so a handler can reach the raw array only through Result and the error check
        ''' inside it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState passes through to the base class unchanged and comes back as UserState. One
        ''' handler can use it to tell apart several outstanding GetTransactionsFailedBetweenDates
        ''' calls.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Without this check, a handler could read element 0 of a failed call's array,
                ' which may not hold a result at all.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate matched to GetTransactionsFailedForCustomerIDCompletedEventArgs. It is a Sub, so a
    ''' handler passes nothing back to whatever raised the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsFailedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedForCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsFailedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is the only slot read. Any further elements of the array go unused by this
        ''' class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled as True makes every later read of Result throw
            ' InvalidOperationException, whatever the array holds.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: if element 0 holds an array of three wsATMTransaction objects,
                ' Result returns that same three-element array; if element 0 holds Nothing, Result
                ' returns Nothing.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsFailedForCustomerIDBetweenDates. It has the same
    ''' sender-and-arguments shape as every other delegate in this file and differs only in the
    ''' argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' If the completing code passes Nothing, Result fails on the index with
        ''' NullReferenceException, unless the error or cancel check throws first.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Runs after the base constructor, so the error and cancellation state are already
            ' recorded when the array is stored.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' DebuggerStepThrough on the class makes the debugger step over this getter and
                ' the check inside it rather than into them.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsVoided completion. Handlers typed for the Approved or Failed
    ''' argument classes can't be attached here, because those classes are unrelated to this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsVoidedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsVoidedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Never resized or cleared by this class; its length is whatever the completing code
        ''' built.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' A handler that reads Result inside a Try catches TargetInvocationException for a
                ' failed call and InvalidOperationException for a cancelled one. For the former,
                ' the underlying fault is its InnerException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsVoidedBetweenDates. Several handlers can be chained
    ''' on one event, and each then reads Result from the same argument object and the same array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsVoidedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsVoidedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds Object elements, so the element type is checked only when Result casts element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' When Error is Nothing and Cancelled is False, this returns without effect and
                ' control falls through to the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate paired with GetTransactionsVoidedForCustomerIDCompletedEventArgs. Renaming that
    ''' class means changing this parameter type with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsVoidedForCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedForCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsVoidedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only by Result; no other member of this class touches the array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error passed as Nothing together with cancelled passed as False is the only
            ' combination under which Result returns instead of throwing.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast does not filter: entries inside the returned array that are Nothing
                ' stay Nothing, so loops over it still need a per-item check.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsVoidedForCustomerIDBetweenDates. Its Result has the
    ''' same wsATMTransaction array type as the other three Voided variants above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The four parameters come in a fixed order: results first, then exception, cancelled and
        ''' userState. Swapping the last three would misreport the call's outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Must stay ahead of the cast. On a failed call element 0 is not a usable result,
                ' and the exception carries the real cause.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Any Sub taking an Object and a GetTransactionsACHUnprocessedCompletedEventArgs fits this
    ''' delegate, including a lambda.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHUnprocessedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' As with the other Object arrays in this file, element 0 is the whole payload for this
        ''' operation.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Zero-length arrays pass through unchanged: Result.Length is then 0, and a For
                ' Each over it does nothing.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsArgentCheckUnprocessed. It yields the same element
    ''' type as the ACHUnprocessed event above, so the two lists can be combined once both have
    ''' completed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsArgentCheckUnprocessedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private and not ReadOnly, yet only the constructor ever writes it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' The check inspects state captured at construction. Nothing done to the arguments
                ' afterwards can clear an error already recorded.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHUnprocessedBetweenDates completion. The argument class
    ''' carries no dates, only the resulting array, so any range a handler needs must be kept on the
    ''' calling side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array as passed; whether it is Nothing or empty is decided only when
            ' Result is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Cancelled wins only when Error is Nothing. With both set, the exception thrown
                ' is the TargetInvocationException built around Error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsArgentCheckUnprocessedBetweenDates. Like its ACH
    ''' counterpart above, the argument class keeps no trace of the requested range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference only. If the creator's variable were later pointed at another
            ' array, this field would still hold the original.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a call that returned two transactions gives Result.Length = 2, and
                ' Result(1) is the second one; Result(2) would throw IndexOutOfRangeException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHBatchDate completion. The batch date is not part of these
    ''' arguments, so a handler that needs it has to keep it in UserState or elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array after the base constructor has recorded error and cancellation,
            ' matching every other class in this file.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Nothing is logged or swallowed here; the exception propagates straight to
                ' whatever code reads Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsCheckBatchDate, the check-named partner of the ACH
    ''' batch-date event above, with an identical result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsCheckBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the array unchanged until Result reads element 0 of it.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array as its declared type, so a handler can use wsATMTransaction
                ' members without a further cast.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHUnprocessedByCustomerID completion. The customer ID is
    ''' not echoed back in these arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps only the array; the customer the call was for is not recorded anywhere in this
            ' class.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' An unchecked read of Result in a handler is where a fault from this call reaches
                ' that handler as an exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsArgentCheckUnprocessedByCustomerID, the per-customer
    ''' form of the ArgentCheckUnprocessed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty outcome passes through the cast as Nothing or a zero-length array
                ' without throwing. Only Error or Cancelled produce an exception here, so an empty
                ' list and a failed call stay distinguishable.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHUnprocessedByCustomerIDBetweenDates completion. Both the
    ''' customer ID and the date range stay with the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' After this assignment the object holds no other state of its own beyond the base
            ' class's fields.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType here is a reference conversion: no new array is made, so the result is the
                ' very object stored in element 0.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDates. Its
    ''' argument class repeats the pattern of the ACH form directly above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps userState untouched, so an object passed in comes back as the
            ' same instance through UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields the same wsATMTransaction array type as the ACH form above, so both can
                ' feed one processing routine.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHBatchDateByCustomerID completion. It differs from the
    ''' plain ACHBatchDate delegate only in its argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Each read repeats the check, so reading Result more than once costs little, but
                ' a failed call never yields a value on any read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsCheckBatchDateByCustomerID, the per-customer form of
    ''' the CheckBatchDate event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateByCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast is checked at run time against wsATMTransaction(). An array of another
                ' element type does not convert, even if that type has the same members.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsACHBatchDateByCustomerIDBetweenDates completion. As with
    ''' every event in this file, its arguments derive from AsyncCompletedEventArgs, so general
    ''' completion code can test Error and Cancelled without knowing the operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored transaction array for this per-customer, dated batch query.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsCheckBatchDateByCustomerIDBetweenDates, returning the
    ''' same transaction array type as the batch-date variants above it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The three classes that follow switch to wsATMCustomer arrays while keeping this
                ' same getter pattern.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetCustomersAll completion. Its argument class returns customers rather
    ''' than transactions, so handlers written for the transaction events above won't fit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCustomersAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomersAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to a wsATMCustomer array; a transaction array in that slot would
                ' throw InvalidCastException.
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetCustomersAllACH. Its Result has the same wsATMCustomer array type
    ''' as GetCustomersAll, so code that handles the full list can also take this one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCustomersAllACHCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllACHCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomersAllACHCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                ' The customer array comes back as stored, with no filtering applied in this
                ' getter.
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetCustomersAllNonACH completion. These arguments carry only the returned
    ''' array, with no flag marking which customer set it came from.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCustomersAllNonACHCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersAllNonACHCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomersAllNonACHCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Result.Length is the only count available to the handler; this class adds no
                ' total of its own.
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetCustomerByID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCustomerByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerByIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomerByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Even a lookup by ID returns an array of wsATMCustomer. The caller takes Result(0) only
        ''' after confirming Length is at least 1, since a Length of 0 leaves no element to take.
        ''' </summary>
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetPaymentMethodsV2 completion. Its result is a WSPaymentMethod2 array, the
    ''' plural form of what GetPaymentMethodByUniqueID returns below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPaymentMethodsV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodsV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPaymentMethodsV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod2()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored WSPaymentMethod2 array as is; Nothing in element 0 becomes a
                ' Nothing Result.
                Return CType(Me.results(0),WSPaymentMethod2())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetPaymentMethodByUniqueID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPaymentMethodByUniqueIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentMethodByUniqueIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPaymentMethodByUniqueIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Unlike most results in this file, this is a single object rather than an array, so there
        ''' is no Length to test; a Nothing Result is the only empty outcome.
        ''' </summary>
        Public ReadOnly Property Result() As WSPaymentMethod2
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting Nothing to WSPaymentMethod2 gives Nothing without an error, so a handler
                ' must test the value before using its members.
                Return CType(Me.results(0),WSPaymentMethod2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the DeletePaymentMethod completion. Beyond the error state, the only data the
    ''' handler gets is one Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub DeletePaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePaymentMethodCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeletePaymentMethodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A value-typed Result: it can never be Nothing, so a missing value and False look the
        ''' same to the handler.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of an Object holding Nothing to Boolean gives False, so only a stored True
                ' makes Result True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetUpdatedTransactionInfo. Its element type is CCTransaction, not
    ''' the wsATMTransaction of the GetTransactions events, so the two lists can't be mixed without
    ''' a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetUpdatedTransactionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatedTransactionInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUpdatedTransactionInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CCTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to a CCTransaction array; a wsATMTransaction array in element 0 would
                ' throw InvalidCastException here.
                Return CType(Me.results(0),CCTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetCCResponse completion, returning a single GetCCResponseResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCCResponseCompletedEventHandler(ByVal sender As Object, ByVal e As GetCCResponseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCCResponseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetCCResponseResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Shares its result type with GetCCResponseSecure below, so one routine can
                ' process the Result of either event.
                Return CType(Me.results(0),GetCCResponseResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetCCResponseSecure. Only its argument class name separates it from
    ''' GetCCResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCCResponseSecureCompletedEventHandler(ByVal sender As Object, ByVal e As GetCCResponseSecureCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCCResponseSecureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetCCResponseResult
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 yields a Nothing GetCCResponseResult rather than an
                ' exception.
                Return CType(Me.results(0),GetCCResponseResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsAll completion. Its Result returns to the wsATMTransaction
    ''' array type shared with the filtered transaction events earlier in the file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsAllCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The whole list comes back in one array; this class does no paging or trimming of
                ' it.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionByID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionByIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Although the name suggests a single lookup, the result is a wsATMTransaction array, so a
        ''' handler checks Length before taking element 0 of Result.
        ''' </summary>
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsNewerThanID completion. The threshold ID is not returned, so
    ''' a handler that needs it must keep it itself, for instance in UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsNewerThanIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsNewerThanIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsNewerThanIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array in whatever order element 0 held it; nothing here sorts by ID.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedAllCustomers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedAllCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedAllCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedAllCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' The approved-transaction events from here to
                ' GetTransactionsApprovedArgentNonACHCustomers repeat this same check-then-cast
                ' getter, differing only in the argument class that wraps it.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsApprovedAllCustomersBetweenDates completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored before any handler runs, so all handlers chained on the event read this one
            ' field.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedArgentACHCustomers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentACHCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedArgentACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' A cancelled call throws here even if element 0 happened to hold an array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsApprovedArgentACHCustomersBetweenDates completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Gives back the wsATMTransaction array unchanged, in the order element 0 held it.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedACHCustomers, the form without Argent in its
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedACHCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly, so code outside it can receive these
        ''' arguments but never create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsApprovedACHCustomersBetweenDates completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Identical cast to the undated form above, so a single processing routine taking
                ' wsATMTransaction() can serve both events.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedNonACHCustomers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedNonACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedNonACHCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedNonACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Error takes precedence over Cancelled in this check, as in every Result getter
                ' of this file.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetTransactionsApprovedNonACHCustomersBetweenDates completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is the only state this class adds to AsyncCompletedEventArgs.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetTransactionsApprovedArgentNonACHCustomers, the undated partner of
    ''' the first event in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetTransactionsApprovedArgentNonACHCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same result type as its dated partner, so both events can share one handler body
                ' after the cast.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetCustomerByCode completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCustomerByCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerByCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomerByCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Like GetCustomerByID, a lookup by code yields a wsATMCustomer array; Result(0) is the
        ''' first entry only when Length is at least 1.
        ''' </summary>
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetLatestAchBatchDate, whose Result is a single Date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetLatestAchBatchDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestAchBatchDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestAchBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Date is a value type, so Result can't be Nothing; a missing value comes back as the
        ''' default Date.
        ''' </summary>
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of an Object holding Nothing to Date gives Date.MinValue, 1/1/0001 at
                ' midnight, so comparing against Date.MinValue is how a handler can tell that no
                ' date was stored.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the UpdateATMCustomer completion. The handler learns the outcome only through
    ''' one Boolean and the error state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateATMCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateATMCustomerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateATMCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 holding a boxed False and element 0 holding Nothing both give False,
                ' so False alone can't tell them apart.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for UpdateATMTransaction, shaped like the UpdateATMCustomer pair above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateATMTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateATMTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateATMTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' An exception here means the update call itself did not complete; a False Result
                ' after this check means the call completed and returned False or nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the GetPreviousAchBatchForCustomer completion, returning a Date like
    ''' GetLatestAchBatchDate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPreviousAchBatchForCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As GetPreviousAchBatchForCustomerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPreviousAchBatchForCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to Date. A stored value that VB can't convert to Date throws
                ' InvalidCastException, and Nothing becomes Date.MinValue.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetBatchTotal, whose Result is an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetBatchTotalCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchTotalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBatchTotalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of Nothing to Integer gives 0, so a missing total and a real total of 0
                ' read alike; a boxed 125 returns 125.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the AcculynkTransactionStatus completion. The status comes back as plain text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AcculynkTransactionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As AcculynkTransactionStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AcculynkTransactionStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to String passes Nothing through as Nothing, so String.IsNullOrEmpty
                ' covers both a missing and a blank status.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for GetBinSummary, returning an array of BinSummary.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetBinSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetBinSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBinSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BinSummary()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to BinSummary(); the array comes back as stored, so its order
                ' and length are whatever the completing code put there.
                Return CType(Me.results(0),BinSummary())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the AuthorizeCreditCard completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AuthorizeCreditCardCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCardCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthorizeCreditCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns one CCAuthorizeResponse object rather than a flag, so whatever outcome the
        ''' service gave must be read from that object's own members.
        ''' </summary>
        Public ReadOnly Property Result() As CCAuthorizeResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CCAuthorizeResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for AuthorizeCreditCard2. Its Result has the same CCAuthorizeResponse
    ''' type as AuthorizeCreditCard.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AuthorizeCreditCard2CompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCard2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthorizeCreditCard2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CCAuthorizeResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing response passes through the cast, so a handler must check for it
                ' before reading any member.
                Return CType(Me.results(0),CCAuthorizeResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for the AuthorizeCreditCardEncrypted completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AuthorizeCreditCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCreditCardEncryptedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthorizeCreditCardEncryptedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Its Result type is CCAuthorizeEncryptedResponse, a different class from the
        ''' CCAuthorizeResponse of the two events above, so their handling code is not
        ''' interchangeable.
        ''' </summary>
        Public ReadOnly Property Result() As CCAuthorizeEncryptedResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CCAuthorizeEncryptedResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion delegate for SaveSwipedCardEncrypted, whose Result is an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SaveSwipedCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSwipedCardEncryptedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SaveSwipedCardEncryptedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                ' Follows the same order as every other getter here: error first, then
                ' cancellation, then the cast.
                Me.RaiseExceptionIfNecessary
                ' A missing value reads as 0 after CType, exactly like a stored 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
End Namespace
