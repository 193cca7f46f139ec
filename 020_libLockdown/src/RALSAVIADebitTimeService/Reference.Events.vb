' Passes the outcome of each asynchronous call of the RALSAVIADebitTimeService web reference to
' its completion handler. The constructor keeps the response array and passes the error, cancelled
' flag and caller state to AsyncCompletedEventArgs. Result returns the first element cast to the
' operation's return type. Reading Result rethrows a stored error wrapped in a
' TargetInvocationException, or throws InvalidOperationException after a cancel, so a handler
' should test Error and Cancelled first. Four classes return one ResponseObject, and
' SynchronizeAccountsCompletedEventArgs returns an array.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace RALSAVIADebitTimeService
    
    Partial Public Class UpdateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only through Result, and only after the error and cancel checks have passed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments; callers of the service
        ''' only receive them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseObject
            Get
                ' Throws before the array is touched, so a failed or cancelled call never reaches
                ' the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseObject)
            End Get
        End Property
    End Class
    
    Partial Public Class DebitInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseObject)
            End Get
        End Property
    End Class
    
    Partial Public Class DebitPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseObject)
            End Get
        End Property
    End Class
    
    Partial Public Class DebitRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseObject)
            End Get
        End Property
    End Class
    
    Partial Public Class SynchronizeAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResponseObject()
            Get
                Me.RaiseExceptionIfNecessary
                ' Here the first element is the whole ResponseObject array rather than a single
                ' response, so the cast targets ResponseObject().
                Return CType(Me.results(0),ResponseObject())
            End Get
        End Property
    End Class
End Namespace
