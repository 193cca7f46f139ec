' Carries the outcome of asynchronous web-service calls back to their completion handlers, with
' one event-argument class per call. Each class keeps the raw object array it was built with and
' exposes typed read-only properties over that array. Every getter first calls
' RaiseExceptionIfNecessary, so reading a result after a failed or cancelled call throws instead
' of returning data. Classes whose call yields a Boolean or an Integer read the value from slot 0
' and a second Boolean from slot 1; the rest read only slot 0 and cast it to a single object or an
' array. The constructors are Friend, so only code in this assembly builds these objects, and that
' code must lay out the array the way each getter reads it.
Option Strict On
Option Explicit On


Namespace CreditCardFunctions
    
    ''' <summary>
    ''' Slot 0 holds a wsATMTransaction array. The three attributes make the debugger step over
    ''' these members and make the designer open the class as code. Every class below carries the
    ''' same three attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsByPaymentTicketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values from the call are held as Object, so one layout serves any return type. The
        ''' array is stored by reference, so later changes to the caller's array show through here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Results is indexed only after the base-class check passes. A failed or cancelled call
        ''' may therefore pass any array, even Nothing, but a successful one needs at least one
        ''' element here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class must be set up first, because RaiseExceptionIfNecessary reads the
            ' error and cancelled values stored there.
            MyBase.New(exception, cancelled, userState)
            ' No copy or length check happens here. A short or null array only shows up later, as
            ' an exception from the getter.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. Without this line, a failed
                ' call would surface as a cast or index error, or as a silent Nothing.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast. Nothing in slot 0 comes back as Nothing, any other
                ' element type throws InvalidCastException, and the array itself is handed out,
                ' not a copy.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SettleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same single-slot layout as the one above, but slot 0 holds one object
        ''' instead of an array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Results is kept as given. The getter decides how to read it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CCSettleResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns a single CCSettleResponse. Compare SettleMultipleCompletedEventArgs
                ' below, whose slot 0 must hold a CCSettleResponse array instead.
                Return CType(Me.results(0),CCSettleResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SettleMultipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 must hold an array. A lone CCSettleResponse placed there would not convert.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CCSettleResponse()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting a single CCSettleResponse to CCSettleResponse() throws
                ' InvalidCastException. An empty array passes through unchanged, so callers need
                ' to check Length as well as Nothing.
                Return CType(Me.results(0),CCSettleResponse())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTransactionsOutstandingHoldsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same shape as GetTransactionsByPaymentTicketCompletedEventArgs: slot
        ''' 0 is read as a wsATMTransaction array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As wsATMTransaction()
            Get
                Me.RaiseExceptionIfNecessary
                ' Any element beyond slot 0 is ignored by this getter.
                Return CType(Me.results(0),wsATMTransaction())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPaymentMethodsByIDListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is read. It is expected to be a WSPaymentMethod3 array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WSPaymentMethod3()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 yields Nothing rather than an empty array, so both cases reach
                ' the caller.
                Return CType(Me.results(0),WSPaymentMethod3())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransactionsSyncedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class and the other Boolean-result classes need at least two elements: slot 0 for
        ''' the value and slot 1 for its Specified flag. A one-element array makes the second getter
        ''' throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The caller must place the value before the flag. Swapping them would go unnoticed,
            ' since both slots are Boolean.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property TransactionsSyncedResult() As Boolean
            Get
                ' The check runs again on every read, so reading both properties after a failure
                ' throws twice, once per property.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict On, CType from Object goes through the runtime conversion.
                ' Nothing in slot 0 reads as False rather than throwing, and a boxed Boolean is
                ' simply unboxed.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property TransactionsSyncedResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Follows the XML serializer's Specified pattern and reports a separate flag from
                ' slot 1. Example: results = {True, False} gives True here at slot 0 and False for
                ' this property.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckEditBankSettingsPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class uses the same two-slot Boolean layout as
        ''' TransactionsSyncedCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property CheckEditBankSettingsPasswordResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: {Nothing, True} reads as False here, because Nothing converts to False,
                ' while the flag in slot 1 reads True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property CheckEditBankSettingsPasswordResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' This getter reads slot 1 independently of slot 0. Reading the flag alone still
                ' runs the error check first.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BlockCreditCardsForUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has a two-slot layout: the value in slot 0 and its flag in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property BlockCreditCardsForUserResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed String such as "True" would also convert through CType. A value that
                ' cannot be read as Boolean throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property BlockCreditCardsForUserResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' This getter needs results.Length of at least 2. With only the value present, it
                ' throws IndexOutOfRangeException.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BLockCreditCardsForTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The class and property names keep the capital L of BLock. Renaming them would break
        ''' callers that bind to these names.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property BLockCreditCardsForTransactionResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is converted to Boolean. Nothing yields False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property BLockCreditCardsForTransactionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' This flag comes from slot 1 and is independent of the value in slot 0.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnBlockCreditCardsForUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class mirrors BlockCreditCardsForUserCompletedEventArgs with the same two-slot
        ''' layout.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property UnBlockCreditCardsForUserResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 after the error check.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property UnBlockCreditCardsForUserResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads slot 1. Example: {False, True} gives False for the result and True here.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnBLockCreditCardsForTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same spelling and layout as
        ''' BLockCreditCardsForTransactionCompletedEventArgs above.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property UnBLockCreditCardsForTransactionResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is converted to Boolean after the error check.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property UnBLockCreditCardsForTransactionResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 must exist, or this getter throws IndexOutOfRangeException.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCardsForUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a wsCard array. The class after this one holds a single wsCard instead.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As wsCard()
            Get
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast, so the caller receives the same array instance held in
                ' results.
                Return CType(Me.results(0),wsCard())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCardForTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one wsCard, not an array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As wsCard
            Get
                Me.RaiseExceptionIfNecessary
                ' Passing a wsCard array here would throw InvalidCastException, because the two
                ' card-returning classes expect different shapes.
                Return CType(Me.results(0),wsCard)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemoveAllMethodsAsSubscriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a single RemoveAllMethodsAsSubscriptionResponse object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoveAllMethodsAsSubscriptionResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 comes back as Nothing, so callers must check for it before
                ' using members.
                Return CType(Me.results(0),RemoveAllMethodsAsSubscriptionResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyTransactionByPaymentTicketCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same result type as
        ''' VerifyTransactionByTransactionGUIDCompletedEventArgs below. Only the call that fills
        ''' them differs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CCAuthorizeResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to a single CCAuthorizeResponse.
                Return CType(Me.results(0),CCAuthorizeResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyTransactionByTransactionGUIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same single-object layout as the previous class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CCAuthorizeResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast fails with InvalidCastException if slot 0 holds any type other than
                ' CCAuthorizeResponse.
                Return CType(Me.results(0),CCAuthorizeResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUnClearedDebitCardErrorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the first of three classes whose slot 0 holds a WSDebitCardError array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WSDebitCardError()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty array and Nothing are both passed through unchanged.
                Return CType(Me.results(0),WSDebitCardError())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllDebitCardErrorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has the same layout as GetUnClearedDebitCardErrorsCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WSDebitCardError()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored array instance itself. Edits to its elements are visible to
                ' every reader of this object.
                Return CType(Me.results(0),WSDebitCardError())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDebitCardErrorsByTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the third class reading slot 0 as a WSDebitCardError array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WSDebitCardError()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast is checked only at read time, never in the constructor.
                Return CType(Me.results(0),WSDebitCardError())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveDebitCardErrorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class returns to the two-slot Boolean layout: value first, then flag.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property SaveDebitCardErrorsResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 converts to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SaveDebitCardErrorsResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is read separately. Example: {True, True} gives True for both properties.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HasResidentHitDebitCardReleaseLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class has a two-slot Boolean layout like the classes above.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property HasResidentHitDebitCardReleaseLimitResult() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' The exception check runs before the conversion, so a failed call never reaches
                ' slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property HasResidentHitDebitCardReleaseLimitResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' This flag comes from slot 1 and needs a two-element array.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBatchTotalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the Boolean classes, slot 0 here holds an Integer. Slot 1 still holds a Boolean
        ''' flag.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property GetBatchTotalResult() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 converts to 0, and a boxed Integer is unboxed. Another numeric
                ' type is converted, and a value outside the Integer range throws
                ' OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property GetBatchTotalResultSpecified() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: {42, True} gives 42 for the total and True here. {Nothing, False} gives
                ' 0 and False.
                Return CType(Me.results(1),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
