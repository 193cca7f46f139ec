' Data and result types for a debit-time SOAP service in its own XML namespace. EntityObject
' describes one account holder, ResponseObject carries the outcome of an operation, and one
' completion-argument class per operation hands results to event handlers. Each completion class
' keeps the raw results array from the SOAP client. When Result is read, it first rethrows any
' error or cancellation and then casts the first element to ResponseObject, or to a ResponseObject
' array for account synchronization. EntityObject has a second PhonePINSpecified member so that
' the serializer's presence flag for PhonePIN and a wire element of the same name do not collide.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ComAppDebitTimeProxy

''' <summary>
''' Each property maps to an element of the same name. String properties left as Nothing are omitted
''' on output, while IsActive is always written.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class EntityObject
    
    Private residentIDField As String
    
    Private firstNameField As String
    
    Private middleNameField As String
    
    Private lastNameField As String
    
    Private suffixField As String
    
    Private location1Field As String
    
    Private location2Field As String
    
    Private location3Field As String
    
    Private location4Field As String
    
    ''' <summary>
    ''' PhonePIN is written only when PhonePINSpecified is True. With the default of False, a PIN
    ''' that is assigned but not flagged never reaches the service.
    ''' </summary>
    Private phonePINField As Integer
    
    Private phonePINFieldSpecified As Boolean
    
    Private phonePINSpecified1Field As Boolean
    
    Private isActiveField As Boolean
    
    Public Property ResidentID() As String
        Get
            Return Me.residentIDField
        End Get
        Set
            Me.residentIDField = value
        End Set
    End Property
    
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = value
        End Set
    End Property
    
    Public Property MiddleName() As String
        Get
            Return Me.middleNameField
        End Get
        Set
            Me.middleNameField = value
        End Set
    End Property
    
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set
            Me.lastNameField = value
        End Set
    End Property
    
    Public Property Suffix() As String
        Get
            Return Me.suffixField
        End Get
        Set
            Me.suffixField = value
        End Set
    End Property
    
    Public Property Location1() As String
        Get
            Return Me.location1Field
        End Get
        Set
            Me.location1Field = value
        End Set
    End Property
    
    Public Property Location2() As String
        Get
            Return Me.location2Field
        End Get
        Set
            Me.location2Field = value
        End Set
    End Property
    
    Public Property Location3() As String
        Get
            Return Me.location3Field
        End Get
        Set
            Me.location3Field = value
        End Set
    End Property
    
    Public Property Location4() As String
        Get
            Return Me.location4Field
        End Get
        Set
            Me.location4Field = value
        End Set
    End Property
    
    Public Property PhonePIN() As Integer
        Get
            Return Me.phonePINField
        End Get
        Set
            Me.phonePINField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag off the wire. The serializer reads it by naming convention to
    ''' decide whether to emit PhonePIN, and sets it to True when it reads a PhonePIN element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PhonePINSpecified() As Boolean
        Get
            Return Me.phonePINFieldSpecified
        End Get
        Set
            Me.phonePINFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Carries the service's own element named PhonePINSpecified; the suffix avoids a clash with
    ''' the presence flag above. The two values are independent, so setting one does not set the
    ''' other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("PhonePINSpecified")>  _
    Public Property PhonePINSpecified1() As Boolean
        Get
            Return Me.phonePINSpecified1Field
        End Get
        Set
            Me.phonePINSpecified1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' A plain Boolean with no presence flag, so False is sent explicitly when it is unset.
    ''' </summary>
    Public Property IsActive() As Boolean
        Get
            Return Me.isActiveField
        End Get
        Set
            Me.isActiveField = value
        End Set
    End Property
End Class

''' <summary>
''' None of these members has a presence flag, so when a reply lacks an element, the member keeps
''' its default of False, Nothing or 0.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class ResponseObject
    
    Private successField As Boolean
    
    Private isDuplicateTransactionField As Boolean
    
    Private errorMessageField As String
    
    ''' <summary>
    ''' A missing element reads as 0, which cannot be told apart from a real zero balance.
    ''' </summary>
    Private currentBalanceField As Integer
    
    ''' <summary>
    ''' As with the balance, a missing refund element reads as 0.
    ''' </summary>
    Private refundAmountField As Integer
    
    Private transactionIDField As String
    
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set
            Me.successField = value
        End Set
    End Property
    
    Public Property IsDuplicateTransaction() As Boolean
        Get
            Return Me.isDuplicateTransactionField
        End Get
        Set
            Me.isDuplicateTransactionField = value
        End Set
    End Property
    
    Public Property ErrorMessage() As String
        Get
            Return Me.errorMessageField
        End Get
        Set
            Me.errorMessageField = value
        End Set
    End Property
    
    Public Property CurrentBalance() As Integer
        Get
            Return Me.currentBalanceField
        End Get
        Set
            Me.currentBalanceField = value
        End Set
    End Property
    
    Public Property RefundAmount() As Integer
        Get
            Return Me.refundAmountField
        End Get
        Set
            Me.refundAmountField = value
        End Set
    End Property
    
    Public Property TransactionID() As String
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = value
        End Set
    End Property
End Class

''' <summary>
''' Completion arguments for an event-based call. The base class holds the error, cancellation flag
''' and user state; this class adds only the typed result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CollectPurchaseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The raw results array from the SOAP call, with the reply element at index 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only code in the same assembly creates these objects.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ResponseObject
        Get
            ' Throws before the cast: a TargetInvocationException wrapping Error if the call
            ' failed, or an InvalidOperationException if it was cancelled. Handlers should check
            ' Error and Cancelled before reading Result.
            Me.RaiseExceptionIfNecessary
            ' The reply must be a ResponseObject; any other type makes the cast throw an
            ' InvalidCastException.
            Return CType(Me.results(0),ResponseObject)
        End Get
    End Property
End Class

''' <summary>
''' Same structure and ResponseObject result as CollectPurchaseCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitInquiryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ResponseObject
        Get
            ' Throws for a failed or cancelled call before the results array is touched.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ResponseObject)
        End Get
    End Property
End Class

''' <summary>
''' Same structure and ResponseObject result as the classes above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitPurchaseCompletedEventArgs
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

''' <summary>
''' Same structure and ResponseObject result as the classes above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitRefundCompletedEventArgs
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

''' <summary>
''' Differs from the other completion classes only in its result type, which is an array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SynchronizeAccountsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ResponseObject()
        Get
            Me.RaiseExceptionIfNecessary
            ' The whole ResponseObject array is expected as the single element at index 0, not as
            ' one ResponseObject per index.
            Return CType(Me.results(0),ResponseObject())
        End Get
    End Property
End Class

''' <summary>
''' Same structure and ResponseObject result as DebitInquiryCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateAccountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ResponseObject
        Get
            ' Throws for a failed or cancelled call before the cast runs.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ResponseObject)
        End Get
    End Property
End Class
End Namespace
