' Carries the outcome of asynchronous web-service calls back to their completion handlers. Each of
' the six classes takes a raw results array along with any error, cancellation flag and caller
' state, and exposes the first element as a typed Result. The constructors are Friend, so
' instances can only be built inside this assembly: the code that ran the call fills the array and
' handlers only read it. Reading Result first checks the base class's error and cancellation
' state, so handlers should test Error or Cancelled before touching Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OMSBookingService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and the "code" designer
    ''' category stops design surfaces from treating the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class bookNewInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values in the order the call produced them; only element 0 is ever
        ''' read, so any further elements are kept but never exposed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing the error, cancellation flag and user state to the base class makes Error,
            ' Cancelled and UserState available to handlers, and the guard in Result depends on
            ' them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As bookNewInmateResponseReturn
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so the cast below only runs
                ' after a successful call.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element casts to Nothing, and an element of another type raises
                ' InvalidCastException. A Nothing or empty array fails on the index before any
                ' cast.
                Return CType(Me.results(0),bookNewInmateResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class lookUpInmateByFBIIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the booking result: guard first, then cast element 0 to this
        ''' lookup's response type.
        ''' </summary>
        Public ReadOnly Property Result() As lookUpInmateByFBIIDResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),lookUpInmateByFBIIDResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getImagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this after a failed or cancelled image request throws rather than returning
        ''' Nothing, so check Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As getImagesResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),getImagesResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class addUpdateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As addUpdateInmateResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),addUpdateInmateResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class bookNewInmateWithTranslationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The array is stored by reference, not copied, so any later change the caller makes to
        ''' its elements shows through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As bookNewInmateWithTranslationResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),bookNewInmateWithTranslationResponseReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class lookUpInmateByCIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As lookUpInmateByCIDResponseReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class here, only the first result is returned, cast to the response
                ' type of this lookup.
                Return CType(Me.results(0),lookUpInmateByCIDResponseReturn)
            End Get
        End Property
    End Class
    
End Namespace
