' Carries the outcome of asynchronous debit-card web-service calls back to the code that started
' them. It holds an enumeration that is serialized into the service's XML namespace, one
' completion delegate per operation, and for each operation an event-arguments class that wraps
' the raw result array. When a call finishes, code in the same assembly builds one of these
' argument objects from the result array, the error, the cancellation flag and the caller's state
' token, and passes it to the matching delegate. Each Result property rethrows any stored failure
' through the base class first, and only then casts the first array slot to that operation's
' return type. A handler that wants to avoid exceptions must therefore check Error and Cancelled
' before it reads Result.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Serializable allows runtime serialization of the enum, and XmlTypeAttribute places the type in
''' the given XML namespace. XmlSerializer writes an enum member by its name when the member has no
''' XmlEnum attribute, so renaming a member changes the text sent and expected on the wire.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://secure.cardservice.example/SecureService/DebitCards")>  _
Public Enum DebitLibrary
    
    ''' <summary>
    ''' Futura has no explicit value, so its underlying value is 0. That also makes it the value of
    ''' any DebitLibrary variable or field that was never assigned.
    ''' </summary>
    Futura
    
    ''' <summary>
    ''' Transysa's underlying value is 1 only because of its position. Inserting a member above it
    ''' would change that number, but not its XML text.
    ''' </summary>
    Transysa
End Enum

''' <summary>
''' Every completion delegate in this file has the sender-plus-args event shape. The type of the
''' second parameter decides which typed Result a subscriber can read, so changing it breaks every
''' handler method bound to that delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadDebitCardCompletedEventHandler(ByVal sender As Object, ByVal e As LoadDebitCardCompletedEventArgs)

''' <summary>
''' Each numbered variant takes its own args type, so a handler method written for one variant's
''' signature does not match another variant's delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadDebitCard2CompletedEventHandler(ByVal sender As Object, ByVal e As LoadDebitCard2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadDebitCard3CompletedEventHandler(ByVal sender As Object, ByVal e As LoadDebitCard3CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadDebitCard4CompletedEventHandler(ByVal sender As Object, ByVal e As LoadDebitCard4CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadDebitCard5CompletedEventHandler(ByVal sender As Object, ByVal e As LoadDebitCard5CompletedEventArgs)

''' <summary>
''' This delegate pairs with the UnloadDebitCard3CompletedEventArgs class declared right after it,
''' and its handlers receive the finished call's outcome through that object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub UnloadDebitCard3CompletedEventHandler(ByVal sender As Object, ByVal e As UnloadDebitCard3CompletedEventArgs)

''' <summary>
''' Wraps the outcome of one completed asynchronous call. DebuggerStepThrough makes the debugger
''' step over its members instead of into them, and DesignerCategory("code") makes the IDE open the
''' file as plain code rather than in a designer. The structure of this class is repeated by every
''' args class below, so the notes here apply to them too.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UnloadDebitCard3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw values unpacked from the response, and only slot 0 is ever read. Arrays are
    ''' reference types, so this field refers to the same array the constructor received, and later
    ''' writes into that array by its owner show through Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Because the constructor is Friend, only code in this assembly can create these objects, and
    ''' outside subscribers only receive them. The exception, cancelled and userState arguments are
    ''' kept by the base class and exposed as Error, Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Visual Basic requires the MyBase.New call to be the first statement of a constructor. It
        ' is what lets the base class later decide whether Result may be read at all.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Result is computed on each read and nothing is cached. Every access therefore repeats both
    ''' the failure check and the cast.
    ''' </summary>
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            ' If Error is set, the base class throws a TargetInvocationException with the original
            ' error as its InnerException; if Cancelled is true, it throws an
            ' InvalidOperationException. Only when neither holds does control reach the array
            ' access below.
            Me.RaiseExceptionIfNecessary
            ' Slot 0 must exist and must hold either a clWSDebitRelease or Nothing. An empty array
            ' raises IndexOutOfRangeException, a Nothing array raises NullReferenceException, and
            ' an object of any other type raises InvalidCastException.
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' This delegate's args type gives handlers a clWSDebitRelease through Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitLoadCompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitLoadCompletedEventArgs)

''' <summary>
''' Behaves like UnloadDebitCard3CompletedEventArgs: if the call succeeded with a Nothing payload,
''' Result returns Nothing rather than throwing, so handlers must test for Nothing before using the
''' object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' As long as slot 0 is not replaced, reading Result twice returns the same object reference,
    ''' because the getter only looks the value up and creates nothing.
    ''' </summary>
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitLoad2CompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitLoad2CompletedEventArgs)

''' <summary>
''' Behaves exactly like CardlessDebitLoadCompletedEventArgs, but as a separate type it cannot be
''' passed to a handler declared for that class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitLoad2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            ' The failure check runs before the cast. A failed call whose result array is empty or
            ' of the wrong shape therefore surfaces as the call's own error, not as an indexing or
            ' cast error.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadVirtualDebitCardlessCompletedEventHandler(ByVal sender As Object, ByVal e As LoadVirtualDebitCardlessCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadVirtualDebitCardless2CompletedEventHandler(ByVal sender As Object, ByVal e As LoadVirtualDebitCardless2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub UnloadDebitCardCompletedEventHandler(ByVal sender As Object, ByVal e As UnloadDebitCardCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub UnloadDebitCard2CompletedEventHandler(ByVal sender As Object, ByVal e As UnloadDebitCard2CompletedEventArgs)

''' <summary>
''' These four delegates pair one-to-one, by name prefix, with the four args classes that follow.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub VirtualCardlessDebitLoadCompletedEventHandler(ByVal sender As Object, ByVal e As VirtualCardlessDebitLoadCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub VirtualCardlessDebitLoad2CompletedEventHandler(ByVal sender As Object, ByVal e As VirtualCardlessDebitLoad2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub VirtualCardlessDebitLoad3CompletedEventHandler(ByVal sender As Object, ByVal e As VirtualCardlessDebitLoad3CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub VirtualCardDebitLoadCompletedEventHandler(ByVal sender As Object, ByVal e As VirtualCardDebitLoadCompletedEventArgs)

''' <summary>
''' The Result type here is clWSDebitRelease, while variants 2 and 3 below return String. Moving a
''' caller from one variant to another changes what its handler must expect.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class VirtualCardlessDebitLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Example: for a successful call whose result array holds one clWSDebitRelease, Error is
    ''' Nothing and Cancelled is False, so the check passes and that object is returned unchanged.
    ''' </summary>
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' Result returns text here, and with the same name prefix this is easy to confuse with the first
''' variant, which returns an object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class VirtualCardlessDebitLoad2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The check on the next line still runs first, so a cancelled call throws here even though the
    ''' declared type is only a String.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' CType from Object to String goes through the Visual Basic runtime conversion. A
            ' Nothing slot stays Nothing, so callers must test for Nothing before calling string
            ' members on the result.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Same String-returning shape as variant 2, kept as a separate type so each operation's event
''' carries its own args class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class VirtualCardlessDebitLoad3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: a successful call whose result array holds a boxed String returns that same
            ' String instance, and a cancelled call throws InvalidOperationException before slot 0
            ' is read.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Despite the near-identical name, this class is for the card-based virtual load, not the cardless
''' one, and its Result is a clWSDebitRelease.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class VirtualCardDebitLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            ' A slot holding a String here, as the cardless variants 2 and 3 return, would raise
            ' InvalidCastException. The args class must match the operation that actually ran.
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitInquiryCompletedEventArgs)

''' <summary>
''' The first of four cardless inquiry args classes. All four declare Result as clWSDebitRelease and
''' differ only in type identity.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitInquiryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast is a reference conversion and creates no new object, so handlers that edit
            ' the returned object edit the instance this args object holds.
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitInquiry2CompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitInquiry2CompletedEventArgs)

''' <summary>
''' Same contract as CardlessDebitInquiryCompletedEventArgs; only the delegate it is paired with
''' differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitInquiry2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitInquiry3CompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitInquiry3CompletedEventArgs)

''' <summary>
''' Because inquiry variants 1 to 4 share a result type, code that inspects e.Result can stay the
''' same across them, while the handler signatures must still differ.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitInquiry3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardlessDebitInquiry4CompletedEventHandler(ByVal sender As Object, ByVal e As CardlessDebitInquiry4CompletedEventArgs)

''' <summary>
''' The fourth inquiry variant, again with a clWSDebitRelease Result and the same checks.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardlessDebitInquiry4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

''' <summary>
''' The four ChangeDebitCardInformation delegates differ only in the args type of their second
''' parameter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ChangeDebitCardInformationCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeDebitCardInformationCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ChangeDebitCardInformation2CompletedEventHandler(ByVal sender As Object, ByVal e As ChangeDebitCardInformation2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ChangeDebitCardInformation3CompletedEventHandler(ByVal sender As Object, ByVal e As ChangeDebitCardInformation3CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub ChangeDebitCardInformation4CompletedEventHandler(ByVal sender As Object, ByVal e As ChangeDebitCardInformation4CompletedEventArgs)

''' <summary>
''' Paired with GetLast4DigitsEncryptCompletedEventArgs, whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetLast4DigitsEncryptCompletedEventHandler(ByVal sender As Object, ByVal e As GetLast4DigitsEncryptCompletedEventArgs)

''' <summary>
''' The Result is a String, and this class is a different type from
''' GetLast4DigitsEncryptedCompletedEventArgs below. Swapping one for the other in a handler
''' signature stops that handler from binding to the intended delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetLast4DigitsEncryptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing slot yields Nothing here. A successful call can therefore still give no
            ' text, and callers must handle that apart from Error.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetLast4DigitsEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As GetLast4DigitsEncryptedCompletedEventArgs)

''' <summary>
''' Same String contract as GetLast4DigitsEncryptCompletedEventArgs; the names differ by one suffix.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetLast4DigitsEncryptedCompletedEventArgs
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub StoreCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As StoreCardEncryptedCompletedEventArgs)

''' <summary>
''' The Result is a String taken from slot 0 after the usual failure check.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class StoreCardEncryptedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Reading Result on a failed call throws instead of returning Nothing, so handlers that only
    ''' log should read Error instead.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub DebitCreditTrustVirtualCompletedEventHandler(ByVal sender As Object, ByVal e As DebitCreditTrustVirtualCompletedEventArgs)

''' <summary>
''' The class is named for the DebitCreditTrustVirtual operation, but its cast targets
''' DebitCreditLoadVirtualResponse, and that type must match what the response deserializer puts in
''' slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCreditTrustVirtualCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As DebitCreditLoadVirtualResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Any other object in slot 0 raises InvalidCastException only when Result is read, not
            ' when the args object is built.
            Return CType(Me.results(0),DebitCreditLoadVirtualResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub CardToCardCompletedEventHandler(ByVal sender As Object, ByVal e As CardToCardCompletedEventArgs)

''' <summary>
''' The Result is a Boolean, unboxed from slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CardToCardCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Converting Nothing to Boolean in Visual Basic gives False. A missing value in slot 0
            ' therefore reads the same as an explicit False from the service.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub SaveSwipedCardEncryptedCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSwipedCardEncryptedCompletedEventArgs)

''' <summary>
''' The Result is a Boolean, with the same Nothing-as-False behavior as
''' CardToCardCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveSwipedCardEncryptedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: a slot holding a boxed True returns True, while a slot left as Nothing
            ' returns False with no exception.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub DebitCardInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As DebitCardInquiryCompletedEventArgs)

''' <summary>
''' The first of four DebitCardInquiry args classes, each returning a clWSDebitRelease.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCardInquiryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub DebitCardInquiry2CompletedEventHandler(ByVal sender As Object, ByVal e As DebitCardInquiry2CompletedEventArgs)

''' <summary>
''' Same contract as DebitCardInquiryCompletedEventArgs, paired with the variant-2 delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCardInquiry2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub DebitCardInquiry3CompletedEventHandler(ByVal sender As Object, ByVal e As DebitCardInquiry3CompletedEventArgs)

''' <summary>
''' Same contract again, paired with the variant-3 delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCardInquiry3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub DebitCardInquiry4CompletedEventHandler(ByVal sender As Object, ByVal e As DebitCardInquiry4CompletedEventArgs)

''' <summary>
''' The fourth DebitCardInquiry variant. Like the others, it rethrows failures before it casts.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCardInquiry4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitRelease
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitRelease)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LookupTransysaACHCompletedEventHandler(ByVal sender As Object, ByVal e As LookupTransysaACHCompletedEventArgs)

''' <summary>
''' The Result is a String from slot 0, and Nothing passes through unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LookupTransysaACHCompletedEventArgs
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub LoadOldDebitReleasesCompletedEventHandler(ByVal sender As Object, ByVal e As LoadOldDebitReleasesCompletedEventArgs)

''' <summary>
''' The Result is a Boolean, so a Nothing slot reads as False, as described for
''' CardToCardCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadOldDebitReleasesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetLast4DigitCardNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetLast4DigitCardNumbersCompletedEventArgs)

''' <summary>
''' The Result is an array of clWSDebitReleaseLoader. Nothing and a zero-length array are different
''' results, and callers must handle both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetLast4DigitCardNumbersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitReleaseLoader()
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast hands back the same array object each time. Changing its elements changes
            ' what later reads of Result return.
            Return CType(Me.results(0),clWSDebitReleaseLoader())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetLast4DigitCardNumbersWithinRangeCompletedEventHandler(ByVal sender As Object, ByVal e As GetLast4DigitCardNumbersWithinRangeCompletedEventArgs)

''' <summary>
''' Same array contract as GetLast4DigitCardNumbersCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetLast4DigitCardNumbersWithinRangeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As clWSDebitReleaseLoader()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),clWSDebitReleaseLoader())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetPhysicalVirtualPairsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPhysicalVirtualPairsCompletedEventArgs)

''' <summary>
''' The Result is an array of PhysicalVirtualPair, and a Nothing slot yields Nothing rather than an
''' empty array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetPhysicalVirtualPairsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As PhysicalVirtualPair()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),PhysicalVirtualPair())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetVirtualCardBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetVirtualCardBalanceCompletedEventArgs)

''' <summary>
''' The Result is a GetVirtualCardBalanceResponse object, cast by reference from slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVirtualCardBalanceCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As GetVirtualCardBalanceResponse
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),GetVirtualCardBalanceResponse)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub SaveVirtualCardCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVirtualCardCompletedEventArgs)

''' <summary>
''' The Result is a Boolean, so a Nothing slot reads as False.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveVirtualCardCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetACHDaysForReconcileCompletedEventHandler(ByVal sender As Object, ByVal e As GetACHDaysForReconcileCompletedEventArgs)

''' <summary>
''' The Result is a String, and Nothing passes through unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetACHDaysForReconcileCompletedEventArgs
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub GetReconcileTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetReconcileTransactionsCompletedEventArgs)

''' <summary>
''' The Result is an array of DebitReconcile, returned by reference like the other array results.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetReconcileTransactionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As DebitReconcile()
        Get
            Me.RaiseExceptionIfNecessary
            ' An array of any other element type in slot 0 raises InvalidCastException, as does a
            ' single DebitReconcile that is not wrapped in an array.
            Return CType(Me.results(0),DebitReconcile())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub TestTransysaCredentialsCompletedEventHandler(ByVal sender As Object, ByVal e As TestTransysaCredentialsCompletedEventArgs)

''' <summary>
''' The Result is a String. Like every args class in this file, it throws on a failed or cancelled
''' call before it reads slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class TestTransysaCredentialsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: a successful call with a String in slot 0 returns it, while a call that
            ' ended with an error throws TargetInvocationException and leaves the original error
            ' as InnerException.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class
