' Defines the typed completion arguments for five visit-lookup operations of a visitation log web
' service. Each class stores the raw results array from the finished asynchronous call, and passes
' the error, cancellation flag and user state to AsyncCompletedEventArgs. Its Result property
' checks that state first and then casts element 0 to the operation's array type. One class
' returns RemoteEntityVisit records, and the other four return RemoteVisits records.
Option Strict On
Option Explicit On


Namespace VisitationLogService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetRemovedInmateVisitsByUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the call's return value as an untyped object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args, after an asynchronous call
        ''' completes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoteEntityVisit()
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning
                ' partial data.
                Me.RaiseExceptionIfNecessary
                ' The cast keeps Nothing as Nothing and throws InvalidCastException for any other
                ' type.
                Return CType(Me.results(0),RemoteEntityVisit())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateVisitsByInmateGUIDv2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose element 0 is an array of RemoteVisits.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoteVisits()
            Get
                ' Throws the wrapped call error, or an InvalidOperationException if the call was
                ' cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteVisits())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateVisitsByVisitorIDv2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose element 0 is an array of RemoteVisits.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoteVisits()
            Get
                ' Checks the error and cancellation state before the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteVisits())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateVisitsByFacilityV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose element 0 is an array of RemoteVisits.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoteVisits()
            Get
                ' Checks the error and cancellation state before the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteVisits())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateVisitsByUserV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose element 0 is an array of RemoteVisits.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemoteVisits()
            Get
                ' Checks the error and cancellation state before the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteVisits())
            End Get
        End Property
    End Class
    
End Namespace
