' Defines the XML-serializable request and reply shapes a SOAP client exchanges for account
' operations, plus event-argument classes that deliver the results of asynchronous calls. Request
' classes such as UpdateAccountStatus and UpdateAccountId carry user, password, identifiers, a
' time stamp and a comment, and their result classes carry the same identifiers next to a reply
' code and reply text. XmlSerializer maps each public read/write property to an element in the
' service's XSD namespace, so property names, types and order form the wire contract. Each
' CompletedEventArgs class keeps the object array handed over when a call finishes. Its Result
' property rethrows any recorded error or cancellation, then returns element 0 cast to that call's
' result type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LANVAVIO
    
    ''' <summary>
    ''' XmlSerializer fills this reply shape by matching each child element of the response to the
    ''' public property of the same name. Renaming a property breaks that mapping unless an
    ''' XmlElement attribute restores the element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class UpdateAccountStatusResult
        
        ''' <summary>
        ''' replyCode and replyText are kept as raw strings, and nothing in this class interprets
        ''' them, so any test for success belongs to the code that reads this object.
        ''' </summary>
        Private replyCodeField As String
        
        Private replyTextField As String
        
        ''' <summary>
        ''' requestID also exists on the request class UpdateAccountStatus, so a caller holding both
        ''' objects can compare the two strings directly.
        ''' </summary>
        Private requestIDField As String
        
        Private systemIdField As String
        
        Private sourceIdField As String
        
        Private accountIdField As String
        
        Private inmateIdField As String
        
        Private inmateSystemIdField As String
        
        ''' <summary>
        ''' accountType and accountStatus use the same types as the matching fields of
        ''' UpdateAccountStatus, so a value read from a reply can be assigned to a request without
        ''' conversion.
        ''' </summary>
        Private accountTypeField As AccountType
        
        Private accountStatusField As AccountStatus
        
        ''' <summary>
        ''' timeStamp is text rather than DateTime, so whatever format the service sends passes
        ''' through unparsed and unvalidated.
        ''' </summary>
        Private timeStampField As String
        
        '''<remarks/>
        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set
                ' Setters here accept any value, including Nothing, and do no checking. When the
                ' object is serialized, a Nothing string is left out instead of being written as
                ' an empty element.
                Me.replyCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set
                Me.replyTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set
                Me.inmateSystemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountStatus() As AccountStatus
            Get
                Return Me.accountStatusField
            End Get
            Set
                Me.accountStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class UpdateAccountStatus
        
        ''' <summary>
        ''' This request shape repeats every identifier of UpdateAccountStatusResult except the two
        ''' reply fields. It adds user, password and comment, which the result class does not have.
        ''' </summary>
        Private userField As String
        
        ''' <summary>
        ''' The password is held exactly as assigned and is serialized as an ordinary element, like
        ''' every other property of this class.
        ''' </summary>
        Private passwordField As String
        
        Private requestIDField As String
        
        Private systemIdField As String
        
        Private sourceIdField As String
        
        Private accountIdField As String
        
        Private inmateIdField As String
        
        Private inmateSystemIdField As String
        
        Private accountTypeField As AccountType
        
        ''' <summary>
        ''' The type of this field is shared with UpdateAccountStatusResult.accountStatus, so the
        ''' request and the reply describe a status with the same set of values.
        ''' </summary>
        Private accountStatusField As AccountStatus
        
        Private timeStampField As String
        
        ''' <summary>
        ''' XmlSerializer writes elements in the order the properties are declared, so moving
        ''' comment or any other property changes the element order sent to the service.
        ''' </summary>
        Private commentField As String
        
        '''<remarks/>
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set
                Me.inmateSystemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountStatus() As AccountStatus
            Get
                Return Me.accountStatusField
            End Get
            Set
                Me.accountStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class UpdateAccountIdResult
        
        ''' <summary>
        ''' This reply shape for an account-ID update differs from UpdateAccountStatusResult in two
        ''' ways: it adds newInmateId and drops accountStatus.
        ''' </summary>
        Private replyCodeField As String
        
        Private replyTextField As String
        
        Private requestIDField As String
        
        Private systemIdField As String
        
        Private sourceIdField As String
        
        Private accountIdField As String
        
        Private inmateIdField As String
        
        ''' <summary>
        ''' newInmateId and inmateId are independent fields serialized as separate elements, so
        ''' assigning one never changes the other.
        ''' </summary>
        Private newInmateIdField As String
        
        Private inmateSystemIdField As String
        
        Private accountTypeField As AccountType
        
        Private timeStampField As String
        
        '''<remarks/>
        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set
                Me.replyCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set
                Me.replyTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newInmateId() As String
            Get
                Return Me.newInmateIdField
            End Get
            Set
                Me.newInmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set
                Me.inmateSystemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class UpdateAccountId
        
        ''' <summary>
        ''' This request shape has the fields of UpdateAccountIdResult minus replyCode and
        ''' replyText, plus user, password and comment.
        ''' </summary>
        Private userField As String
        
        Private passwordField As String
        
        Private requestIDField As String
        
        Private systemIdField As String
        
        Private sourceIdField As String
        
        Private accountIdField As String
        
        Private inmateIdField As String
        
        ''' <summary>
        ''' The request sends both the current inmateId and newInmateId, so both have to be set
        ''' before serialization. A Nothing value drops that element from the request.
        ''' </summary>
        Private newInmateIdField As String
        
        Private inmateSystemIdField As String
        
        Private accountTypeField As AccountType
        
        Private timeStampField As String
        
        ''' <summary>
        ''' comment exists only on the request classes; no result class in this namespace has a
        ''' matching field.
        ''' </summary>
        Private commentField As String
        
        '''<remarks/>
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newInmateId() As String
            Get
                Return Me.newInmateIdField
            End Get
            Set
                Me.newInmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set
                Me.inmateSystemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class AccountTransaction
        
        ''' <summary>
        ''' Each instance is one entry of GetAccountTransactionsResult.transactions and is
        ''' serialized inside that array as a transaction element.
        ''' </summary>
        Private requestIDField As String
        
        ''' <summary>
        ''' amount is a string, so no parsing, rounding or sign check happens here. A value such as
        ''' "12.50" stays exactly that text, and the caller has to convert it, choosing a culture,
        ''' before doing any arithmetic.
        ''' </summary>
        Private amountField As String
        
        ''' <summary>
        ''' Like the other time stamps, this one is stored as text in whatever form the service
        ''' supplies.
        ''' </summary>
        Private timeStampField As String
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.drarofen.com/kioskmanager/xsd")>  _
    Public Class GetAccountTransactionsResult
        
        ''' <summary>
        ''' This reply shape for a transaction history has the usual reply and identifier fields,
        ''' plus an array of AccountTransaction entries.
        ''' </summary>
        Private replyCodeField As String
        
        Private replyTextField As String
        
        Private requestIDField As String
        
        Private systemIdField As String
        
        Private sourceIdField As String
        
        Private accountIdField As String
        
        Private inmateIdField As String
        
        Private inmateSystemIdField As String
        
        Private accountTypeField As AccountType
        
        ''' <summary>
        ''' The array field has no initializer, so it stays Nothing until something assigns it or
        ''' deserialization fills it. Test it for Nothing before looping over it.
        ''' </summary>
        Private transactionsField() As AccountTransaction
        
        Private timeStampField As String
        
        '''<remarks/>
        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set
                Me.replyCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set
                Me.replyTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set
                Me.accountIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set
                Me.inmateIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set
                Me.inmateSystemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("transaction", IsNullable:=false)>  _
        Public Property transactions() As AccountTransaction()
            Get
                ' The XmlArrayItem attribute makes each entry a transaction element inside a
                ' transactions wrapper. With IsNullable false, a Nothing entry is skipped instead
                ' of being written as a nil element. The getter returns the array reference
                ' itself, so editing its elements edits this object's data.
                Return Me.transactionsField
            End Get
            Set
                Me.transactionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAccountTransactionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the object array handed over when an asynchronous call finishes; only index 0 is
        ''' ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can create these arguments. The
        ''' base constructor stores the error, the cancelled flag and the userState token, and
        ''' Result consults the first two.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAccountTransactionsResult
            Get
                ' RaiseExceptionIfNecessary throws before the array is touched. A recorded error
                ' comes out wrapped in a TargetInvocationException, and a cancelled call raises
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' The cast is checked. If results(0) holds some other type, an
                ' InvalidCastException is raised, while a Nothing entry simply yields Nothing. For
                ' example, with results = {r} and no error, Result returns r unchanged.
                Return CType(Me.results(0),GetAccountTransactionsResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAccountIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the array reference is stored, not a copy, so later changes to the caller's array
        ''' show through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateAccountIdResult
            Get
                Me.RaiseExceptionIfNecessary
                ' If the results array is Nothing or empty, the index fails here. The creator must
                ' therefore pass at least one element whenever no error is recorded, or Result
                ' cannot succeed.
                Return CType(Me.results(0),UpdateAccountIdResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAccountStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' As in the other CompletedEventArgs classes, the constructor only stores its arguments
        ''' and checks nothing. A Nothing results array is accepted here and fails only when Result
        ''' is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateAccountStatusResult
            Get
                ' The exception check runs first, so a failed or cancelled call reports its real
                ' cause instead of an unrelated cast or index error on results.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateAccountStatusResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RefundAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The userState passed in comes back unchanged through the inherited UserState property,
        ''' which lets a handler tell apart several calls that are in flight at once.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RefundAccountResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Every read of Result repeats both the exception check and the cast, because no
                ' value is cached between reads.
                Return CType(Me.results(0),RefundAccountResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAccountNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Cancelled reflects the cancelled argument. When it is True, Result always throws, even
        ''' if results holds a usable value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateAccountNameResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 typed as UpdateAccountNameResult; any elements after index 0
                ' are ignored.
                Return CType(Me.results(0),UpdateAccountNameResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DepositAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' results is private, and Result is its only accessor, so handlers see only the typed
        ''' first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DepositAccountResult
            Get
                ' A handler that wants to avoid catching this exception can read the inherited
                ' Error and Cancelled properties first, because those do not throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DepositAccountResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpenAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OpenAccountResult
            Get
                ' Worked case: constructed with exception Nothing, cancelled False and results
                ' {x}, Result returns x as an OpenAccountResult. With cancelled True, the same
                ' read throws and x is never looked at.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpenAccountResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The error passed in is kept by the base class, and Result rethrows it wrapped on
            ' every read rather than only once.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetAccountResult
            Get
                Me.RaiseExceptionIfNecessary
                ' The return value is Nothing when element 0 is Nothing, so handlers should test
                ' it before reading its properties.
                Return CType(Me.results(0),GetAccountResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CloseAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CloseAccountResult
            Get
                ' Error, Cancelled and UserState stay readable without throwing; only this
                ' property enforces the exception check.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CloseAccountResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PINChangeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The stored array is shared with whoever built it, exactly as in the other
            ' CompletedEventArgs classes.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinChangeResult
            Get
                Me.RaiseExceptionIfNecessary
                ' The target type is fixed for this class, so a handler for this event receives a
                ' PinChangeResult without writing a cast of its own.
                Return CType(Me.results(0),PinChangeResult)
            End Get
        End Property
    End Class
    
End Namespace
