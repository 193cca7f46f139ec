' Carries the outcome of the CBM service's event-based asynchronous calls. Each of five operations
' pairs a completion delegate with an event-args class that keeps the result array passed to its
' constructor. The Result getter first throws if the base AsyncCompletedEventArgs records an error
' or a cancellation, and only then casts the array's first element to the operation's response
' type. Handlers should therefore check Error or Cancelled before reading Result, or be ready for
' the getter to throw.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace BratevioBiDirectional
    
    ''' <summary>
    ''' Handler type for the completed event of AccountInquiry; its e holds either the response or
    ''' the failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AccountInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As AccountInquiryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AccountInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output array of the finished call, as given to the constructor; Result reads only
        ''' element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args; exception and cancelled go
        ''' to the base class, where Result checks them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AccountInquiryResponse
            Get
                ' Throws before the cast when the call failed or was cancelled, so a failure is
                ' not mistaken for an empty answer.
                Me.RaiseExceptionIfNecessary
                ' Needs at least one element: an empty array throws IndexOutOfRangeException, a
                ' Nothing array throws NullReferenceException, and an element of another type
                ' makes the CType throw InvalidCastException.
                Return CType(Me.results(0),AccountInquiryResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the completion of single transaction posts; its args follow the
    ''' AccountInquiry pattern above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PostTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As PostTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PostTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the other args: error and cancellation state go to the base, and
        ''' the array is kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PostTransactionResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Result only shows that the call itself did not fail; the response's
                ' TransactionResponse may still be Nothing and has to be tested by the caller.
                Return CType(Me.results(0),PostTransactionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the batch post; the single response it delivers holds one answer list for
    ''' every transaction sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub MassPostTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As MassPostTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MassPostTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MassPostTransactionResponse
            Get
                ' One check covers the whole batch: a failed call throws here, while the outcome
                ' of each transaction sits in the returned list.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MassPostTransactionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the completion of the full account sync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SynchronizeAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SynchronizeAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SynchronizeAccountsResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A response with no account list casts without error, so testing EntityObjectList
                ' for Nothing is left to the caller.
                Return CType(Me.results(0),SynchronizeAccountsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the completion of the since-date account sync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SynchronizeAccountUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As SynchronizeAccountUpdatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SynchronizeAccountUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SynchronizeAccountUpdatesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the four getters above, this one reads element 0 only after the error and
                ' cancellation check.
                Return CType(Me.results(0),SynchronizeAccountUpdatesResponse)
            End Get
        End Property
    End Class
End Namespace
