' Defines one completion event-argument type per transaction query, and each type carries the
' outcome of an asynchronous call whose answer is an array of wsATMTransaction. Every class
' follows the same path: its Friend constructor hands the error, cancellation flag and user state
' to AsyncCompletedEventArgs and keeps the raw results array. Its Result property first lets the
' base class throw for a failed or cancelled call, then casts element zero of that array.
' Instances share no state, and each holds only the array reference it was given. Read Result only
' after checking Error and Cancelled, or where the exceptions RaiseExceptionIfNecessary throws are
' handled.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    ''' <summary>
    ''' Completion arguments for the first-approved-by-state-list query. DebuggerStepThrough makes
    ''' the debugger step over these members, and DesignerCategory("code") keeps designers from
    ''' treating the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFirstTransactionApprovedAllCustomersByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the finished call, stored by reference rather than copied. Result
        ''' reads only index 0, so any further elements are never exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside this assembly can build these arguments. Outside callers
        ''' receive them through completion events and cannot fake one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps these three values and exposes them as Error, Cancelled and
            ' UserState. UserState lets a handler match this completion to the request that
            ' started it.
            MyBase.New(exception, cancelled, userState)
            ' Only this constructor assigns the field, so its value never changes after
            ' construction. Mutating the caller's array afterwards is still visible here.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Runs before the array is touched. When Error is set, it throws
                ' TargetInvocationException with the error as InnerException; otherwise, when
                ' Cancelled is True, it throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Example: if results holds one element that is a three-item wsATMTransaction
                ' array, Result returns that same array instance. If the element is Nothing,
                ' Result is Nothing rather than an empty array.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the date-and-state-list variant of the first-approved query. Its
    ''' layout and checks match the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFirstTransactionApprovedAllCustomersByDateByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is kept as given. Passing Nothing here only fails later, with a
        ''' NullReferenceException when Result indexes it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Error is checked before Cancelled. A completion carrying both therefore surfaces
                ' as TargetInvocationException, not InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' An empty results array makes this index throw IndexOutOfRangeException, because
                ' nothing guards the length.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the newer-than-ID query. Result has the same fail-first,
    ''' cast-second order as every class here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsNewerThanIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed as Object() so the same constructor shape fits any single return value. Typing
        ''' happens only at the cast in Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on an array reference keeps the instance and needs its runtime type to
                ' match. An Object() filled with wsATMTransaction items still fails here with
                ' InvalidCastException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved-all-customers query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedAllCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Exception and cancelled describe the call's outcome. Both are reported back through the
        ''' base class, never through the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Each read of Result repeats this check. A handler that reads Result twice after
                ' an error therefore gets the exception twice.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored reference, so every handler reading Result sees the same
                ' array. Changing an element in one handler is visible to the others.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved-all-customers query limited by a date range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds whatever the completing code passes in. Only index 0 matters here, and extra
        ''' entries are ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Reading Result on a cancelled call throws InvalidOperationException, so check
                ' Cancelled first when cancellation is expected.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved-all-customers query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same parameter order as every constructor in this file: results, then exception,
        ''' cancelled and userState. Keep that order if the signature changes, or existing callers
        ''' would misplace arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {Nothing} after a successful call returns Nothing, so a
                ' caller must test for Nothing before looping over the array.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved query on ArgentACH customers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private and assigned only in the constructor, so Result is the single way to read it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Raising here, before the index, means a failed call never exposes a partly
                ' filled array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ArgentACH approved query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the reference only. A later change to the caller's array changes what Result
            ' returns.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' If index 0 holds an object of some other type, the cast throws
                ' InvalidCastException rather than returning Nothing.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ArgentACH approved query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility ties construction to this assembly. Handlers elsewhere only read the
        ''' object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Error takes priority. When it is set, the thrown TargetInvocationException
                ' carries it as InnerException, and Cancelled is not consulted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved query on ACH customers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing the three outcome values to the base class first ensures Error, Cancelled
            ' and UserState are ready before any handler runs.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {arr} where arr has zero items yields an empty array. That is
                ' distinct from Nothing, and both are possible successful answers.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ACH approved query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedACHCustomersBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as Object() until read. No type check happens at construction, so a mismatched
        ''' value is found only when Result is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Guarding with the base check keeps handlers from mistaking the results of a
                ' faulted call for real data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ACH approved query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assigned after the base constructor call. Nothing reads the field until Result is
            ' requested.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the call's single return value. A two-element results array still
                ' returns only its first element.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved query on non-ACH customers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedNonACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared by reference with whoever built the object. Instances hold no other state beyond
        ''' what the base class keeps.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Cancellation is surfaced as an exception here, not as an empty result. Handlers
                ' that want to ignore cancelled calls should test Cancelled instead of catching.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the non-ACH approved query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedNonACHCustomersBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' UserState is passed through untouched and can be any object or Nothing. The base class
        ''' returns it unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the stored element is Nothing. Callers iterating without a
                ' check hit a NullReferenceException on the loop.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the non-ACH approved query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedNonACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Nothing validates the results array here. A null or empty array is accepted and only
        ''' fails once Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' This line throws before any cast, so a caller catching only InvalidCastException
                ' would miss failed and cancelled calls.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved query on ArgentNonACH customers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentNonACHCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read through Result only, and only element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same reference on every read: two handlers calling Result get one shared array,
                ' not separate copies.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ArgentNonACH approved query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentNonACHCustomersBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Arguments after results go straight to AsyncCompletedEventArgs, so this class adds no
        ''' handling of its own for errors or cancellation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {} gives IndexOutOfRangeException at this index, but only
                ' when Error is Nothing and Cancelled is False; otherwise the earlier check throws
                ' first.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ArgentNonACH approved query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedArgentNonACHCustomersBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Builds an immutable view: the field is set once here, and the base class values are
        ''' fixed at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Throws on a faulted or cancelled completion, so reading Result is not a way to
                ' test for success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the approved query for one customer ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result holder. Its type becomes wsATMTransaction() only at the cast in Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Error wins over Cancelled. A handler catching TargetInvocationException should
                ' inspect InnerException for the underlying failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the per-customer approved query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedForCustomerIDBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Only code within this assembly can call this, which keeps the results array format under
        ''' one owner.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 must already be a wsATMTransaction array or Nothing. Any other runtime
                ' type raises InvalidCastException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the per-customer approved query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsApprovedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored array is not cloned, so the constructing code and this object see the
            ' same elements.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {arr, extra} returns arr and silently ignores extra.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the failed-transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsFailedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values of the call. Failed transactions in the answer are ordinary
        ''' data, separate from Error, which reports a failed call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Raises only for a failed or cancelled call, not for failed transactions inside a
                ' successful answer.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the failed-transaction query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsFailedBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Parameters mirror the base class plus the results array. Adding more would need matching
        ''' changes wherever these objects are built.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty answer comes back as whatever array sits at index 0, possibly empty or
                ' Nothing. No conversion between the two happens here.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the failed-transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsFailedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is never reassigned, so Result gives the same answer on every read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only when the call neither errored nor was cancelled. Past that check,
                ' only a bad array shape or type can still throw.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the failed-transaction query for one customer ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsFailedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private array reached only through Result. Nothing else in the class reads or writes it
        ''' after construction.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Calling Result from a handler without checking Error first turns a failed call
                ' into an exception thrown inside that handler.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the per-customer failed-transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsFailedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference as given, so a Nothing results array is accepted here and fails
            ' later in Result.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored instance itself. Sorting or editing it in one handler affects
                ' every other reader of Result.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the voided-transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsVoidedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single slot of interest at index 0. The array form keeps this constructor identical to
        ''' every other one in this file.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' A cancelled call throws InvalidOperationException here, even if results happens
                ' to hold data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the voided-transaction query limited by dates and a state list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsVoidedBetweenDatesByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base class makes Error, Cancelled and UserState readable to any
        ''' handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a successful call with results = {Nothing} returns Nothing. Treat it as
                ' no transactions only if the caller decides so, since the code makes no such
                ' mapping.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the voided-transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsVoidedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Single assignment after the base call. The order matters only in that the base
            ' constructor must run first in Visual Basic.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast is the only typing step. Element 0 of the wrong type fails here with
                ' InvalidCastException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the voided-transaction query for one customer ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsVoidedForCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept untyped until Result is read. Like the other classes, it has no public access to
        ''' this field.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Faulted calls surface as TargetInvocationException wrapping Error. The original
                ' exception is found through InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the per-customer voided-transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsVoidedForCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Accepts any results array, including Nothing or an empty one; the checks happen only
        ''' when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: after a success with results = {arr}, two reads of Result return the
                ' same arr reference.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ACH transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHUnprocessedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the answer array passed in at completion. Only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Raises before indexing. An errored call with results = Nothing therefore reports
                ' the error instead of a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ArgentCheck transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsArgentCheckUnprocessedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built only within this assembly. The userState given here comes back unchanged through
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing if index 0 is Nothing. Loops over Result need a Nothing check.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ACH transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHUnprocessedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference assignment only, with no copy and no validation of length or element type.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty results array makes this throw IndexOutOfRangeException even after a
                ' successful call.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ArgentCheck transaction query limited by dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsArgentCheckUnprocessedBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Base values are set before the field, and none of them change after construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType keeps the same array instance when the runtime type matches. No new array
                ' is created.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ACH batch-date transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The call's return values. Element 0 is expected to be a wsATMTransaction array or
        ''' Nothing.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Cancelled without Error throws InvalidOperationException here. Error, when set,
                ' is thrown first as TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the check batch-date transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsCheckBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results and the completion outcome in a fixed order.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {arr} with arr of five transactions returns those five. A
                ' results array of {} throws instead.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ACH transaction query for one customer ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHUnprocessedByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only assignment of the field. Later reads through Result always see this same array.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result twice repeats the outcome check and returns the same reference
                ' both times.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the unprocessed ArgentCheck transaction query for one customer ID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsArgentCheckUnprocessedByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the caller's results array by reference, and Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Guards the cast, so a failed or cancelled call never returns data.
                Me.RaiseExceptionIfNecessary
                ' A wrong element type throws InvalidCastException, and an element of Nothing
                ' yields Nothing.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
End Namespace
