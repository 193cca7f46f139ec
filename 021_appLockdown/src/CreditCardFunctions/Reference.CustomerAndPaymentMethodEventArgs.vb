' Carries the outcome of each asynchronous web-service operation in the CreditCardFunctions
' namespace to its completion handler, with one event-argument class per operation. Each class
' takes an Object array of reply values through a Friend constructor, along with any error, the
' cancel flag and the caller's user state, and passes the last three to AsyncCompletedEventArgs.
' Every result property first calls RaiseExceptionIfNecessary, so a failed or cancelled call
' throws instead of returning data, and only then casts a fixed slot of the array to its declared
' type. Classes whose reply is a Date, Boolean or Integer also read slot 1 through a property
' named ...Specified, so their arrays must hold at least two elements.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    ''' <summary>
    ''' Completion data for the unprocessed-transactions-between-dates operation named in the class.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' DesignerCategory("code") makes Visual Studio open the class in code view rather than a
    ''' component designer. The same three attributes appear on every class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values in the order the constructor received them. This class reads only slot 0.
        ''' Assigning an array copies only the reference, so later changes made through the caller's
        ''' reference are visible here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope means only code in this assembly can build these arguments. Nothing is
        ''' validated here: a Nothing or empty array is accepted and only fails later, when Result
        ''' indexes slot 0 and throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores Error, Cancelled and UserState. RaiseExceptionIfNecessary
            ' inspects exactly those values, so they must be passed before any result is read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Guards every read. A non-null error is thrown wrapped in a
                ' TargetInvocationException, and a cancelled call raises
                ' InvalidOperationException, so handlers should test Error or Cancelled first, or
                ' catch.
                Me.RaiseExceptionIfNecessary
                ' CType of an Object holding Nothing gives Nothing, so a missing reply reaches the
                ' handler as a null array, not a zero-length one. An element of any other type
                ' raises InvalidCastException.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the class above, for the ACH variant. Slot 0 is cast to a wsATMTransaction
    ''' array, and the same guard runs first, so a faulted call never yields a partial array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHUnprocessedByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' Arguments for the batch-date-by-customer-by-state-list operation. Result exposes slot 0 as
    ''' wsATMTransaction(), and a null slot gives Nothing rather than an empty array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHBatchDateByCustomerIDByStateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' Completion arguments for the ACH batch-date-by-customer operation. Only slot 0 is read, so a
    ''' longer results array is harmless, while an empty one throws IndexOutOfRangeException on the
    ''' first Result access.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHBatchDateByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' Check counterpart of the ACH batch-date class. It keeps the same single-slot rule: the
    ''' exception guard runs first, then slot 0 is cast to wsATMTransaction().
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsCheckBatchDateByCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' Adds a date range to the ACH batch-date query. The completed arguments still expose only
    ''' slot 0 as a transaction array; the range values are not kept here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsACHBatchDateByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' First of the customer-list arguments. Result casts slot 0 to a wsATMCustomer array, and
    ''' because each read re-runs the guard, a cancelled call throws on every access, not just the
    ''' first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomersAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Customer list restricted as the operation name says. The class itself filters nothing; it
    ''' returns whatever wsATMCustomer array sits in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomersAllACHCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Non-ACH customer list. It behaves like the two classes above, and each Result read hands
    ''' back the same stored array reference rather than a new copy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomersAllNonACHCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Although the lookup is by a single ID, Result is typed as a wsATMCustomer array. Handlers
    ''' must index it and allow for Nothing or zero elements when no customer is returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Lookup by code, which also yields a wsATMCustomer array from slot 0. This is the same array
    ''' contract as the by-ID class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerByCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsATMCustomer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsATMCustomer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Value-type reply: results needs at least two slots, a Date at index 0 and a presence flag at
    ''' index 1. Reading only the date property touches slot 0 alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLatestAchBatchDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property GetLatestAchBatchDateResult() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' Unboxing Nothing to Date gives Date.MinValue instead of throwing. An absent
                ' reply is therefore indistinguishable from a real value unless the Specified flag
                ' is checked.
                Return CType(Me.results(0),Date)
            End Get
        End Property
        
        Public ReadOnly Property GetLatestAchBatchDateResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 carries the flag. Example: with results = {Date.MinValue, False}, the
                ' date property returns Date.MinValue and this property returns False, so the date
                ' should be used only when this is True. A one-element array throws
                ' IndexOutOfRangeException here.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Arguments whose Result casts slot 0 to a clwsCustomerStartEndDates array. It is a
    ''' single-slot class like the customer lists, with the same guard-then-cast order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomersCCDatesByStateListByDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As clwsCustomerStartEndDates()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),clwsCustomerStartEndDates())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean reply with a companion flag in slot 1. Both properties run the exception guard
    ''' independently, so either one throws when the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateATMCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property UpdateATMCustomerResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType(Nothing, Boolean) yields False, so a missing value reads the same as a
                ' reported failure. The Specified property below is the only way to tell the two
                ' apart.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property UpdateATMCustomerResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' True means slot 0 holds a real reply. Example: {True, True} means the update
                ' reported success, while {False, False} means no value was present at all.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same two-slot contract as the customer update: slot 0 is the Boolean outcome and slot 1 its
    ''' presence flag. The array must have at least two elements for the second property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateATMTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property UpdateATMTransactionResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A missing outcome unboxes to False, just as a real False does. Check
                ' UpdateATMTransactionResultSpecified before acting on it.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property UpdateATMTransactionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Payment-method list typed as WSPaymentMethod(). Compare the V2 class below, which casts the
    ''' same slot to WSPaymentMethod2(); the two array types are not interchangeable in CType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WSPaymentMethod())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' V2 form of the list. Slot 0 must hold a WSPaymentMethod2 array; a WSPaymentMethod array
    ''' there would raise InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentMethodsV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod2()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WSPaymentMethod2())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Single-object reply: slot 0 is cast to one WSPaymentMethod, not an array, so a lookup that
    ''' finds nothing surfaces as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentMethodV1ByUniqueIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WSPaymentMethod)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same lookup shape returning WSPaymentMethod2. Result is Nothing when slot 0 is Nothing, so
    ''' handlers need a null check after the guard passes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentMethodByUniqueIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WSPaymentMethod2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a CentinelLookupResponse object from slot 0. Any status inside that response is left
    ''' for the handler to read; this class only guards and casts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CentinelLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CentinelLookupResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CentinelLookupResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is the SetMethodAsSubscriptionResponse in slot 0. Nothing in the response is
    ''' inspected here, so success must be judged from its own fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetMethodAsSubscriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SetMethodAsSubscriptionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SetMethodAsSubscriptionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns a single WSPaymentMethod, the same type as the V1 unique-ID lookup. A handler
    ''' written for one can therefore consume the other's Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSubscriptionMethodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WSPaymentMethod
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WSPaymentMethod)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean reply plus presence flag. Slot 0 reads as False both when the reply says False and
    ''' when it is absent; slot 1 separates those cases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcculynkCheckBinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property AcculynkCheckBinResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {True, True} makes this property True; {Nothing, False} also
                ' unboxes without error but gives False, with the flag False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property AcculynkCheckBinResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Single-slot class for removal. Result casts slot 0 to RemovePaymentMethodResponse after the
    ''' guard, and it is Nothing when the slot is empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemovePaymentMethodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemovePaymentMethodResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemovePaymentMethodResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Weekly deposit total delivered as a GetWeeklyDepositTotalResponse object in slot 0. Since it
    ''' is a reference type, no Specified companion is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetWeeklyDepositTotalForPaymentMethodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetWeeklyDepositTotalResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetWeeklyDepositTotalResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Second variant of the weekly-total operation. Its Result type is identical to the class
    ''' above, so both can feed the same handling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetWeeklyDepositTotalForPaymentMethod2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetWeeklyDepositTotalResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetWeeklyDepositTotalResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' PIN-initiate reply cast to AcculynkInitiateResponse. It is read from slot 0 only, after the
    ''' failure and cancel guard.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcculynkInitiatePINCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AcculynkInitiateResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AcculynkInitiateResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Authorize step reply, cast to AcculynkAuthorizeResponse from slot 0. These arguments share
    ''' no state with the initiate class; each completion carries its own array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcculynkAuthorizePINCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AcculynkAuthorizeResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AcculynkAuthorizeResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean outcome in slot 0 with its presence flag in slot 1. Both reads require at least two
    ''' elements once the guard passes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetOverrideDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property SetOverrideDateResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: {True, True} returns True; a missing value {Nothing, False} unboxes to
                ' False without error, so pair this with SetOverrideDateResultSpecified.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property SetOverrideDateResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Member names keep the mixed-case "OVerride" spelling, so code binding to these properties
    ''' must match it exactly. It uses the same two-slot Boolean layout as SetOverrideDate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClearOVerrideDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property ClearOVerrideDateResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property ClearOVerrideDateResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' False here means slot 0's False carries no reply value. Reading this property
                ' from a one-element array raises IndexOutOfRangeException.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Date reply with a presence flag, laid out like GetLatestAchBatchDate. Slot 0 is the date and
    ''' slot 1 the Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPreviousAchBatchForCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property GetPreviousAchBatchForCustomerResult() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 unboxes to Date.MinValue. Example: {Date.MinValue, False}
                ' means no previous batch date was supplied, so handlers should test the Specified
                ' property before using the value.
                Return CType(Me.results(0),Date)
            End Get
        End Property
        
        Public ReadOnly Property GetPreviousAchBatchForCustomerResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Check counterpart of the ACH between-dates class. Result casts slot 0 to wsATMTransaction()
    ''' after the guard.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsCheckBatchDateByCustomerIDBetweenDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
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
    ''' Status delivered as a plain String from slot 0. Nothing stays Nothing after the cast, so an
    ''' absent status reads as a null string, not an empty one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcculynkTransactionStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Second status form returning an AcculynkTransactionStatusResponse array instead of a String.
    ''' Callers switching between the two must change both the type and the handling of Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AcculynkTransactionStatus2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AcculynkTransactionStatusResponse()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AcculynkTransactionStatusResponse())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result casts slot 0 to a BinSummary array. As with the other array replies, no reply becomes
    ''' Nothing rather than a zero-length array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBinSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BinSummary()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BinSummary())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Single code returned as a String from slot 0. It is a reference type, so no Specified
    ''' companion exists and Nothing is the only sign of an absent value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerCodeForBankAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Plural form of the bank-account lookup. Slot 0 holds a WsTransferClassesBankAccountCode
    ''' array rather than strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCustomerCodesForBankAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WsTransferClassesBankAccountCode()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WsTransferClassesBankAccountCode())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Integer reply with a presence flag in slot 1. The Integer and its flag must both be present
    ''' in results for both properties to be readable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckTransactionLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property CheckTransactionLimitResult() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType(Nothing, Integer) yields 0, so a missing limit and a real 0 look alike.
                ' Example: {0, False} means no value was supplied, while {0, True} means the reply
                ' really was 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property CheckTransactionLimitResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Read this before trusting CheckTransactionLimitResult. It throws
                ' IndexOutOfRangeException if results has fewer than two elements, and it throws
                ' through the guard when the call faulted.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
