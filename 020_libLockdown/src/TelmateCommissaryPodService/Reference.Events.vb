' Carries the outcome of each asynchronous operation of the commissary pod web service to the code
' that started it. Each operation has a delegate taking the sender and an arguments object, and an
' arguments class derived from AsyncCompletedEventArgs. That class holds the raw reply array
' together with the call's error, cancellation flag and user state. A handler should check Error
' and Cancelled before reading the typed Result, because Result throws on a failed or cancelled
' call instead of returning. The constructors are Friend, so only code in this assembly builds
' these objects, and the classes are Partial, so other files may add members to them.
Option Strict Off
Option Explicit On

' Completion delegates and event arguments of the asynchronous calls of this web reference,
' in the form the proxy generator gives them.

Namespace TelmateCommissaryPodService
    
    ''' <summary>
    ''' Handlers of this type receive the sender and the arguments class below; the signature
    ''' follows the standard (sender, e) event pattern, so the delegate can back an ordinary Event
    ''' declaration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCommissaryTotalStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommissaryTotalStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCommissaryTotalStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply as an object array; only element 0 is ever read, so a single-value reply sits
        ''' there and any further slots are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The caller must supply a results array whose element 0 is the reply. When the call
        ''' failed or was cancelled, the array is still stored, but Result never reaches it because
        ''' its check comes first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState. UserState lets a handler tell which of several outstanding
            ' calls has finished.
            MyBase.New(exception, cancelled, userState)
            ' Arrays are reference types, so this stores the caller's array itself, and later
            ' changes the caller makes to it show through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is the only typed access to the reply. It repeats the failure check on every
        ''' read, so reading it twice after an error throws twice.
        ''' </summary>
        Public ReadOnly Property Result() As CommissaryTotal
            Get
                ' Throws before any cast happens. It throws a TargetInvocationException wrapping
                ' Error when the call failed, otherwise an InvalidOperationException when it was
                ' cancelled; only a successful call gets past this line.
                Me.RaiseExceptionIfNecessary
                ' CType is a reference cast here: a reply of Nothing comes back as Nothing, and an
                ' element of any other type throws InvalidCastException rather than being
                ' converted.
                Return CType(Me.results(0),CommissaryTotal)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same delegate and arguments pattern as above, for SetItemPhoto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetItemPhotoCompletedEventHandler(ByVal sender As Object, ByVal e As SetItemPhotoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetItemPhotoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A single CwsCatalogItem, unlike GetCatalog and SetCatalog further down, which return
        ''' arrays of that type.
        ''' </summary>
        Public ReadOnly Property Result() As CwsCatalogItem
            Get
                Me.RaiseExceptionIfNecessary
                ' Same checks as the other Result properties: first the error and cancel test,
                ' then a cast that passes Nothing through unchanged.
                Return CType(Me.results(0),CwsCatalogItem)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' MakeCommissaryOrders replies with an array of orders rather than one order, so its Result
    ''' type differs from GetCommissaryOrder's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub MakeCommissaryOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As MakeCommissaryOrdersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MakeCommissaryOrdersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CwsOrder()
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting to CwsOrder() needs element 0 to be an array of CwsOrder or of a type
                ' derived from it. An Object() whose items happen to be orders fails this cast,
                ' because array types are not converted element by element.
                Return CType(Me.results(0),CwsOrder())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCommissaryOrderCompletedEventHandler(ByVal sender As Object, ByVal e As GetCommissaryOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCommissaryOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' One order; AdjustCommissaryOrder below yields the same type, so handlers of both can
        ''' share code that takes a CwsOrder.
        ''' </summary>
        Public ReadOnly Property Result() As CwsOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CwsOrder)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPendingCommissaryTotalsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPendingCommissaryTotalsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPendingCommissaryTotalsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Element 0 may hold an empty array or Nothing, and the cast keeps either as it is, so a
        ''' loop over Result needs a Nothing check first.
        ''' </summary>
        Public ReadOnly Property Result() As CommissaryTotal()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommissaryTotal())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetResidentClassesCompletedEventHandler(ByVal sender As Object, ByVal e As GetResidentClassesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetResidentClassesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The reply is plain strings with no further typing; SetResidentClasses below returns the
        ''' same String() type.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub AdjustCommissaryOrderCompletedEventHandler(ByVal sender As Object, ByVal e As AdjustCommissaryOrderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AdjustCommissaryOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same CwsOrder result as GetCommissaryOrder above, read through the same error, cancel
        ''' and cast steps.
        ''' </summary>
        Public ReadOnly Property Result() As CwsOrder
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CwsOrder)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetResidentClassesCompletedEventHandler(ByVal sender As Object, ByVal e As SetResidentClassesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetResidentClassesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns String() like GetResidentClasses, so both replies can pass through the same
        ''' string-handling code.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ConfirmPendingCommissaryTotalsCompletedEventHandler(ByVal sender As Object, ByVal e As ConfirmPendingCommissaryTotalsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConfirmPendingCommissaryTotalsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the same CommissaryTotal() type as GetPendingCommissaryTotals, so code written
        ''' for one reply accepts the other.
        ''' </summary>
        Public ReadOnly Property Result() As CommissaryTotal()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CommissaryTotal())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetCatalogCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCatalogCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The catalog as an array of items. A cancelled call throws here instead of returning an
        ''' empty or partial array.
        ''' </summary>
        Public ReadOnly Property Result() As CwsCatalogItem()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CwsCatalogItem())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SetCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As SetCatalogCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetCatalogCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' SetCatalog replies with the same CwsCatalogItem() type that GetCatalog returns.
        ''' </summary>
        Public ReadOnly Property Result() As CwsCatalogItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class here, only element 0 of the stored array is read, and a
                ' mismatched element type ends in InvalidCastException rather than Nothing.
                Return CType(Me.results(0),CwsCatalogItem())
            End Get
        End Property
    End Class
End Namespace
