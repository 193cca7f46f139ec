' Defines the event-args classes that the WeltarexLANDAVELService proxy hands to the completion
' handlers of its asynchronous calls. Each class keeps the call's raw results array and exposes
' its first element as Result, cast to the method's return type. Reading Result first rethrows any
' error or cancellation recorded in the base class, so handlers should check Error and Cancelled
' before touching it.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace WeltarexLANDAVELService
    
    Partial Public Class AddBondCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values of the call in order; only element 0 is read here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can build one. The exception and
        ''' cancelled arguments feed the base class that Result checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled: a TargetInvocationException wraps
                ' Error, and cancellation raises InvalidOperationException. A failed call
                ' therefore never yields a result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    Partial Public Class CellChangesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CommCellChangesResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on an array returns the same array, so a handler that changes its elements
                ' changes what later readers of Result see.
                Return CType(Me.results(0),CommCellChangesResult())
            End Get
        End Property
    End Class
    
    Partial Public Class ClearDirtyFlagCompletedEventArgs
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
    
    Partial Public Class AvailableBondsbyIncarnoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern: element 0 is cast to the CommAvailableBondResult array. A
        ''' Nothing reply comes back as Nothing, not as an empty array.
        ''' </summary>
        Public ReadOnly Property Result() As CommAvailableBondResult()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommAvailableBondResult())
            End Get
        End Property
    End Class
End Namespace
