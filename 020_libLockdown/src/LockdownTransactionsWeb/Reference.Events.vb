' Carries the outcome of each asynchronous web-service call back to the code that started it. Each
' operation has a delegate that matches its completion event. Where the operation returns a value,
' it also has an event-argument class that stores the raw result array, along with the error,
' cancellation flag and user state handed to the base AsyncCompletedEventArgs. Reading Result
' first rethrows any failure or cancellation, and only then casts the first array element to the
' operation's return type. The two handlers that take plain AsyncCompletedEventArgs belong to
' operations that return nothing.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace LockdownTransactionsWeb
    
    ''' <summary>
    ''' Completion handler for an operation with no return value, so it takes the base
    ''' AsyncCompletedEventArgs. The handler can inspect only Error, Cancelled and UserState; there
    ''' is no Result to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetACHUploadOverrideDateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Same no-result shape as the override-date handler above. Success can only be inferred from
    ''' Error being Nothing and Cancelled being False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CancelACHUploadDateOverrideCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Raised when saving a remote transaction finishes. Its arguments expose a
    ''' wsSaveRemoteTransactionResponse whose ResultCode separates Success, Failure and Duplicate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SaveRemoteTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRemoteTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SaveRemoteTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call. Only element 0 is ever read, and Result casts it to the
        ''' operation's return type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build the arguments. Error, cancellation and
        ''' user state go to the base class, which later decides whether Result may be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference rather than a copy, so later changes to the passed array are
            ' visible through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A failed call never yields a default object, because the base check throws first. For
        ''' example, if the call was cancelled, Cancelled is True and this getter throws
        ''' InvalidOperationException instead of returning.
        ''' </summary>
        Public ReadOnly Property Result() As wsSaveRemoteTransactionResponse
            Get
                ' Must run before the cast. When Error is set, the base class throws a
                ' TargetInvocationException with that error as InnerException; when Cancelled is
                ' True, it throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' If element 0 holds some other type, CType throws InvalidCastException; a Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0),wsSaveRemoteTransactionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the emailed-bill check. Its result wraps a Results value of Success,
    ''' MessageNotFound or GeneralFailure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyEmailBillCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyEmailBillCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyEmailBillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled once by the constructor below and read only at index 0 by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws only when the call itself failed or was cancelled. A MessageNotFound answer
        ''' arrives as a normal completion, so the handler still has to test Result.Result.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyEmailBillResult
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast happens on every read; each read returns the same stored object, not a
                ' new one.
                Return CType(Me.results(0),VerifyEmailBillResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the collect-orders call. Its arguments return an array of wsOrder, and each
    ''' order carries its own Details array of wsOrderReceiptItem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCollectOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As GetCollectOrdersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCollectOrdersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds one slot per returned value; here slot 0 holds the whole order array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' When element 0 is Nothing the property returns Nothing, which is not the same as an
        ''' empty array. Code that reads Length or loops must handle both.
        ''' </summary>
        Public ReadOnly Property Result() As wsOrder()
            Get
                Me.RaiseExceptionIfNecessary
                ' The whole wsOrder() array is cast in one step and the elements are not copied,
                ' so edits to an order change the object that every later read of Result sees.
                Return CType(Me.results(0),wsOrder())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the all-customers variant. It returns the same wsOrder() shape as
    ''' GetCollectOrders, so one handling routine can serve both events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCollectOrdersAllCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As GetCollectOrdersAllCustomersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCollectOrdersAllCustomersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same checks as GetCollectOrders: an Error or a cancellation throws before any array is
        ''' returned.
        ''' </summary>
        Public ReadOnly Property Result() As wsOrder()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsOrder())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the fund check. The result is a VerifyTimedProductTransaction whose TransResults
    ''' value reports Success, TransactionNotFound or GeneralFailure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyGoldPassFundCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyGoldPassFundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyGoldPassFundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled once by the constructor below and read only at index 0 by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The refund handler below returns this same type, so a handler shared by both must use
        ''' UserState or its own bookkeeping to know which request an answer belongs to.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyTimedProductTransaction
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VerifyTimedProductTransaction)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Refund counterpart of the fund check, with the same result type and the same three outcomes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyGoldPassRefundCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyGoldPassRefundCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyGoldPassRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws only on a failed or cancelled call; a TransactionNotFound outcome still comes
        ''' back here as an ordinary object.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyTimedProductTransaction
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VerifyTimedProductTransaction)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the real-time transaction check. Its result enum is
    ''' VerifyCalrevelTransactionResults, a separate type from TransResults even though the member
    ''' names match, so a value of one cannot be assigned to the other without a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyCalrevelRealTimeTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyCalrevelRealTimeTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyCalrevelRealTimeTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the wrapper object; the status itself sits in its Result property.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyCalrevelTransaction
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VerifyCalrevelTransaction)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the customer-order upload. Its VerifyCustomerOrderImport result reports
    ''' Duplicate and PartnerNotFound apart from GeneralFailure, so a repeated upload is
    ''' distinguishable from a general error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UploadCustomerOrderCompletedEventHandler(ByVal sender As Object, ByVal e As UploadCustomerOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadCustomerOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A service-side rejection such as PartnerNotFound does not throw here; only a failed or
        ''' cancelled call does.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyCustomerOrderImport
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VerifyCustomerOrderImport)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the client-list upload. It shares wsUpdateLockdownVersionResponse with the
    ''' version, database-size and PIN calls, so one result-checking routine fits all four.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UploadClientListCompletedEventHandler(ByVal sender As Object, ByVal e As UploadClientListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadClientListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The outcome lives in ResponseCode (Success or Failure) plus a Message string. Nothing
        ''' here turns Failure into an exception, so the handler must check it.
        ''' </summary>
        Public ReadOnly Property Result() As wsUpdateLockdownVersionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsUpdateLockdownVersionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the version upload; it returns the same response type as the client-list upload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UploadLockdownVersionCompletedEventHandler(ByVal sender As Object, ByVal e As UploadLockdownVersionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadLockdownVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' On success the caller still checks ResponseCode, because a Failure answer completes
        ''' normally.
        ''' </summary>
        Public ReadOnly Property Result() As wsUpdateLockdownVersionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsUpdateLockdownVersionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the database-size upload, again returning wsUpdateLockdownVersionResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UploadLockdownDatabaseSizeCompletedEventHandler(ByVal sender As Object, ByVal e As UploadLockdownDatabaseSizeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadLockdownDatabaseSizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same throw-then-cast order as the other wsUpdateLockdownVersionResponse results in this
        ''' file.
        ''' </summary>
        Public ReadOnly Property Result() As wsUpdateLockdownVersionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsUpdateLockdownVersionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the emailed ACH check. Unlike most calls here, its result is a bare System.Guid
    ''' array with no status code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyEmailACHTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyEmailACHTransactionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyEmailACHTransactionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast can give Nothing or an empty array. Reading Length on Nothing throws
        ''' NullReferenceException, while an empty array simply has Length 0.
        ''' </summary>
        Public ReadOnly Property Result() As System.Guid()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Guid())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for checking a single ACH transaction. AchTransResults adds SQLError to the usual
    ''' Success, TransactionNotFound and GeneralFailure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyLockdownAchTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyLockdownAchTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyLockdownAchTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Service-level outcomes, including SQLError, arrive as values in the returned object, not
        ''' as exceptions from this getter.
        ''' </summary>
        Public ReadOnly Property Result() As VerifyLockdownAchTransaction
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),VerifyLockdownAchTransaction)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the unprocessed ACH list. Each wsLockdownAchTransaction holds header fields plus
    ''' its own Details array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetUnprocessedLockdownAchTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnprocessedLockdownAchTransactionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUnprocessedLockdownAchTransactionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the array as cast; the Details inside each element are not checked here, so each
        ''' can still be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As wsLockdownAchTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wsLockdownAchTransaction())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the resident/web price-difference check. It returns FeatureSupportedResult(),
    ''' pairing an EmailCode with a Supported flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub FacilityCanHandleResidentAndWebPriceDifferencesCompletedEventHandler(ByVal sender As Object, ByVal e As FacilityCanHandleResidentAndWebPriceDifferencesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FacilityCanHandleResidentAndWebPriceDifferencesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result type as FacilityCanHandleFeature, so the same loop over EmailCode and
        ''' Supported handles both.
        ''' </summary>
        Public ReadOnly Property Result() As FeatureSupportedResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FeatureSupportedResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the general feature check, with the same FeatureSupportedResult() shape as the
    ''' call above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub FacilityCanHandleFeatureCompletedEventHandler(ByVal sender As Object, ByVal e As FacilityCanHandleFeatureCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FacilityCanHandleFeatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on a failed or cancelled call. An empty array means no entries came back, not an
        ''' error.
        ''' </summary>
        Public ReadOnly Property Result() As FeatureSupportedResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FeatureSupportedResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the vending-machine list. Each GetVendingMachinesResult holds a machine Guid and
    ''' a name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetVendingMachinesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendingMachinesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetVendingMachinesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returned as one array cast from element 0; the order of entries is whatever the stored
        ''' array holds.
        ''' </summary>
        Public ReadOnly Property Result() As GetVendingMachinesResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetVendingMachinesResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the active-facility list. Each WebFacility carries an EmailCode and a
    ''' FacilityName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetActiveFacilitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetActiveFacilitiesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetActiveFacilitiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The getter checks the call only; individual WebFacility fields can still be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As WebFacility()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WebFacility())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the load-balance address list, which returns plain strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetLoadBalanceIPsCompletedEventHandler(ByVal sender As Object, ByVal e As GetLoadBalanceIPsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLoadBalanceIPsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Strings are returned as received; nothing here parses or validates them as addresses.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the variant filtered by service type; its result is also String().
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetLoadBalanceIPsByServiceTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetLoadBalanceIPsByServiceTypeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLoadBalanceIPsByServiceTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same String() cast as GetLoadBalanceIPs, so both results can feed the same consumer.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the feature settings lookup. Its FeatureSettingsResponse carries a Success flag
    ''' and key/value pairs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetSettingsForFeatureCompletedEventHandler(ByVal sender As Object, ByVal e As GetSettingsForFeatureCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSettingsForFeatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Only the call itself is checked here. FeatureSettings can still be Nothing, so Success
        ''' and the array both need testing before use.
        ''' </summary>
        Public ReadOnly Property Result() As FeatureSettingsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FeatureSettingsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the credential check. The result's Success flag and ErrorMessage report a
    ''' rejection.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyLockdownAccessCredentialsCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyLockdownAccessCredentialsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyLockdownAccessCredentialsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A rejected credential reaches the handler as a normal result with Success False, not as
        ''' an exception from this getter.
        ''' </summary>
        Public ReadOnly Property Result() As LockdownCredentialResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),LockdownCredentialResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the PIN check. It returns the same wsUpdateLockdownVersionResponse used by the
    ''' upload calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub VerifyPinAccessCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyPinAccessCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VerifyPinAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As with the uploads, a Failure ResponseCode arrives as a normal result; only a failed or
        ''' cancelled call throws here.
        ''' </summary>
        Public ReadOnly Property Result() As wsUpdateLockdownVersionResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Last cast of the file; a non-matching object in element 0 raises
                ' InvalidCastException on read.
                Return CType(Me.results(0),wsUpdateLockdownVersionResponse)
            End Get
        End Property
    End Class
End Namespace
