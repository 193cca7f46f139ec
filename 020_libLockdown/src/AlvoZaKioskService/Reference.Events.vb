' Hands the outcome of each asynchronous web service call to its completion handler. Every class
' here follows one pattern. The constructor passes the error, the cancel flag and the caller's
' state up to AsyncCompletedEventArgs and keeps the reply's object array. Result then returns
' element 0, converted to that call's return type. Result first runs RaiseExceptionIfNecessary, so
' a failed or cancelled call throws only when a handler reads Result, and a handler that tests
' Error and Cancelled first can avoid the exception. The classes differ only in the type of Result
' and so in how element 0 is converted.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace AlvoZaKioskService
    
    Partial Public Class SendDepositToPhoneProviderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply values, kept as the same array handed to the constructor; only element 0 is
        ''' ever read, and nothing here checks the array's length.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these arguments; a handler can only
        ''' read them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps these three values as Error, Cancelled and UserState, and the
            ' first two later decide whether Result throws.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A failed call surfaces when this property is read, not when the completed event is
        ''' raised.
        ''' </summary>
        Public ReadOnly Property Result() As SendDepositToPhoneProviderResult
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled. Either way it throws before the
                ' array is touched, so a failed call with no reply array never reaches the index
                ' below.
                Me.RaiseExceptionIfNecessary
                ' CType here acts as a reference cast: an element of another type throws
                ' InvalidCastException, and a Nothing element returns Nothing. A Nothing or empty
                ' array throws on the index.
                Return CType(Me.results(0),SendDepositToPhoneProviderResult)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaCustomerUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The result here is text, while the other calls return either a typed reply object or an
        ''' untyped Object.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String goes through the Visual Basic runtime conversion, so
                ' a number or other convertible value comes back as its text instead of failing
                ' the cast.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaCustomerUpdateTransV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as Object, so callers get no compile-time help with the reply's shape.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting to Object changes nothing and cannot fail; the caller must test the
                ' element's actual type, and the element may be Nothing.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaCustomerUpdateTransCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Same untyped pass-through as the update call above: no cast error is possible
                ' here, only the exception path of RaiseExceptionIfNecessary.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaGetCustomerBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DebitCustFinancials
            Get
                Me.RaiseExceptionIfNecessary
                ' A reply element that is not a DebitCustFinancials throws InvalidCastException at
                ' this line, not later when AvailableFunds is read.
                Return CType(Me.results(0),DebitCustFinancials)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaGetDebitAcctHoldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Untyped like the update calls; whatever the reply deserialized into is passed on
                ' unchanged.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaRefundAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as it is; handlers of the refund call must cast it themselves.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    Partial Public Class CysariaSetDebitAcctHoldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Untyped result, so a reply of any shape, including Nothing, reaches the handler
                ' without an error here.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    Partial Public Class SaveRemoteTransactionsV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsSaveRemoteTransactionV2Response
            Get
                Me.RaiseExceptionIfNecessary
                ' The reply object carries only ResultCode, so the handler reads the outcome from
                ' that enum after this cast.
                Return CType(Me.results(0),wsSaveRemoteTransactionV2Response)
            End Get
        End Property
    End Class
    
    Partial Public Class WebDepositImportedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WebDepositImportedResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Success and Response of the returned object are separate values; this getter
                ' checks neither.
                Return CType(Me.results(0),WebDepositImportedResponse)
            End Get
        End Property
    End Class
    
    Partial Public Class TFNotificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Boolean uses the runtime conversion. A Nothing element gives False, so
                ' a missing value reads the same as a negative reply, and a numeric element
                ' converts with any nonzero value as True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    Partial Public Class CreateTemporaryAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateTemporaryAccountResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing, so a handler should test the returned
                ' object before reading its Success.
                Return CType(Me.results(0),CreateTemporaryAccountResponse)
            End Get
        End Property
    End Class
    
    Partial Public Class OfacCheckAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OfacCheckAccountResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Typed reply of the check call; the caller reads Hit and ResponseCode from the
                ' returned object.
                Return CType(Me.results(0),OfacCheckAccountResponse)
            End Get
        End Property
    End Class
    
    Partial Public Class UpdateLockdownPaymentTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This call and CreatePaymentTransaction both return GenericResponse, whose ResponseCode
        ''' comes from ResponseBase.
        ''' </summary>
        Public ReadOnly Property Result() As GenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GenericResponse)
            End Get
        End Property
    End Class
    
    Partial Public Class CreatePaymentTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Same GenericResponse cast as the update call above, so one handler routine can
                ' inspect the replies of both calls.
                Return CType(Me.results(0),GenericResponse)
            End Get
        End Property
    End Class
End Namespace
