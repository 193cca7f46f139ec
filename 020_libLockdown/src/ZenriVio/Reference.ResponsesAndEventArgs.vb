' Describes the replies of an inmate-account SOAP service and the arguments handed to handlers
' when its asynchronous calls end. Each reply class is a bag of read-write properties that
' XmlSerializer fills from same-named child elements in the service's XML namespace, leaving an
' absent element at its type default of 0, False or Nothing. Each CompletedEventArgs class holds a
' finished call's object array beside its error, cancellation flag and user state. Its Result
' property rethrows failure or cancellation first, then casts element 0 to the reply type; paired
' operations such as GetInmateStatus and GetInmateStatus2 share one reply type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZenriVio
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexGenericResponse
        
        ''' <summary>
        ''' Holds the outcome code parsed as xs:int. A reply without this element leaves it at 0, so
        ''' an omitted code and an explicit 0 look the same to callers.
        ''' </summary>
        Private responseCodeField As Integer
        
        ''' <summary>
        ''' Nothing when the element is absent, but an empty element reads as an empty string, so
        ''' callers that format or compare the message should test for Nothing as well as for empty.
        ''' </summary>
        Private responseMessageField As String
        
        ''' <summary>
        ''' Pass-through property with no validation. XmlSerializer calls the setter while reading a
        ''' reply and the getter while writing one, so renaming it changes the element name it binds
        ''' to.
        ''' </summary>
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text from the service; nothing here relates it to ResponseCode, so any
        ''' code-to-message mapping lives with the caller.
        ''' </summary>
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexCashoutResponse
        
        ''' <summary>
        ''' Same default rule as dralaDexGenericResponse: an absent code reads as 0.
        ''' </summary>
        Private responseCodeField As Integer
        
        Private responseMessageField As String
        
        ''' <summary>
        ''' Parsed as xs:int. Non-numeric text or a value above 2147483647 makes XmlSerializer throw
        ''' for the whole reply instead of setting only this field.
        ''' </summary>
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' Kept as the exact text received, so "12.50" stays "12.50" with no rounding or culture
        ''' conversion. Any arithmetic needs an explicit parse by the caller, and that parse decides
        ''' how a separator such as "," is read.
        ''' </summary>
        Private amountField As String
        
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, so an absent element yields 0 and cannot be told apart from a transaction
        ''' numbered 0.
        ''' </summary>
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored text unchanged; Nothing when the reply had no Amount element.
        ''' </summary>
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexDebitDepositResponse
        
        ''' <summary>
        ''' Reply to adding debit time. ResponseCode and TransactionID follow the same rules as in
        ''' dralaDexCashoutResponse.
        ''' </summary>
        Private responseCodeField As Integer
        
        ''' <summary>
        ''' Nothing when absent, as with the other reply classes.
        ''' </summary>
        Private responseMessageField As String
        
        Private transactionIDField As Integer
        
        ''' <summary>
        ''' Balance left after the deposit, held as text like Amount in dralaDexCashoutResponse, so
        ''' no numeric check runs while the reply is read.
        ''' </summary>
        Private accountBalanceField As String
        
        ''' <summary>
        ''' Serialized as the first element of this type because XmlSerializer writes public
        ''' properties in declaration order; moving it changes the written order.
        ''' </summary>
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read after ResponseCode; a caller that trusts this ID without checking the code may act
        ''' on 0 from an omitted element.
        ''' </summary>
        Public Property TransactionID() As Integer
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text straight from the reply; a comparison such as "9.5" against "10.0" done as strings
        ''' orders them wrongly, so parse before comparing.
        ''' </summary>
        Public Property AccountBalance() As String
            Get
                Return Me.accountBalanceField
            End Get
            Set
                Me.accountBalanceField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexInmateBalanceResponse
        
        ''' <summary>
        ''' Default 0 when the element is missing.
        ''' </summary>
        Private responseCodeField As Integer
        
        Private responseMessageField As String
        
        ''' <summary>
        ''' A String here, unlike the Integer TransactionID, so zero-padded or non-numeric IDs
        ''' round-trip: "00731" stays "00731" rather than becoming 731.
        ''' </summary>
        Private inmateIDField As String
        
        ''' <summary>
        ''' Balance text as sent; Nothing when omitted.
        ''' </summary>
        Private accountBalanceField As String
        
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Echoes back an ID as text; comparing it with a caller's ID is an exact string match, so
        ''' "731" and "00731" differ.
        ''' </summary>
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No parsing or range check happens here; a negative or malformed balance passes through
        ''' unchanged.
        ''' </summary>
        Public Property AccountBalance() As String
            Get
                Return Me.accountBalanceField
            End Get
            Set
                Me.accountBalanceField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexInmateStatusResponse
        
        ''' <summary>
        ''' Default 0 when absent.
        ''' </summary>
        Private responseCodeField As Integer
        
        Private responseMessageField As String
        
        ''' <summary>
        ''' Read as xs:boolean, which accepts "true", "false", "1" and "0"; any other text such as
        ''' "yes" makes the whole reply fail to deserialize.
        ''' </summary>
        Private isActiveField As Boolean
        
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through property; callers that need to separate "inactive" from "not reported" have
        ''' to look at ResponseCode or ResponseMessage, since this value alone cannot say.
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
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class dralaDexInmateInfoResponse
        
        ''' <summary>
        ''' Default 0 when absent.
        ''' </summary>
        Private responseCodeField As Integer
        
        Private responseMessageField As String
        
        ''' <summary>
        ''' Each name part is independent text; any of the three may be Nothing when its element is
        ''' left out.
        ''' </summary>
        Private firstNameField As String
        
        ''' <summary>
        ''' Nothing when the reply has no middle name element, so joining the names needs a Nothing
        ''' check to avoid a stray separator or exception.
        ''' </summary>
        Private middleNameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Same default as dralaDexInmateStatusResponse.IsActive: an omitted element reads as
        ''' False.
        ''' </summary>
        Private isActiveField As Boolean
        
        ''' <summary>
        ''' Held as text, so leading zeros survive: "0042" stays "0042", where an Integer would give
        ''' 42.
        ''' </summary>
        Private pINField As String
        
        ''' <summary>
        ''' Free text with no fixed format enforced by this class.
        ''' </summary>
        Private locationField As String
        
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through property; no trimming or case change is applied.
        ''' </summary>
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
        
        ''' <summary>
        ''' Pass-through property; an absent element leaves it Nothing.
        ''' </summary>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned exactly as received, including any leading zeros or spaces.
        ''' </summary>
        Public Property PIN() As String
            Get
                Return Me.pINField
            End Get
            Set
                Me.pINField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through property; Nothing when the element is absent.
        ''' </summary>
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Held as the received text; nothing in this class decrypts, decodes or checks it.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' Parsed as xs:int, so leading zeros are lost: "0042" reads back as 42 and is written out
        ''' as "42". An absent element reads as 0.
        ''' </summary>
        Private emailCodeField As Integer
        
        ''' <summary>
        ''' Pass-through property; serializes under the element name EncryptedAnswer.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through property; a caller comparing it with typed input must compare numbers,
        ''' since "0042" and 42 only match after parsing.
        ''' </summary>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object array holding the call's return values; only element 0 is read, and its type must
        ''' match the reply type of Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build it. The base class keeps the error,
        ''' cancellation flag and user state, and the array reference is stored as is, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws rather than returning Nothing when the call failed or was cancelled, so handlers
        ''' that must not throw should test Error and Cancelled before reading it.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                ' Throws InvalidOperationException when Cancelled is True, or
                ' TargetInvocationException wrapping Error when an error was recorded. It runs
                ' before indexing so a failed call never reaches the array.
                Me.RaiseExceptionIfNecessary
                ' An array with no elements gives IndexOutOfRangeException, a Nothing element
                ' returns Nothing, and an object of another type gives InvalidCastException.
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateInmate2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout and error rule as CreateInmateCompletedEventArgs. Result is a
        ''' dralaDexGenericResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the same shape as CreateInmateCompletedEventArgs; the userState passed here comes
        ''' back as UserState so a handler can match this completion to its request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the check and the cast, but returns the same object each time because
        ''' element 0 is never replaced.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout and error rule as CreateInmateCompletedEventArgs. Result is a
        ''' dralaDexGenericResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; nothing is validated until Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the reply from element 0 after the error check; an outcome code of 0 may also
        ''' mean the reply omitted it.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateInmate2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout and error rule as CreateInmateCompletedEventArgs. Result is a
        ''' dralaDexGenericResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference; changing the array afterwards changes what Result returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on a failed or cancelled call; otherwise casts element 0 to
        ''' dralaDexGenericResponse.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is a dralaDexInmateInfoResponse. Reading it on a failed or cancelled call throws
        ''' instead of returning Nothing.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; Error and Cancelled stay readable without
        ''' throwing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' After the check, element 0 is cast to the info reply; a Nothing element yields Nothing,
        ''' so callers still need a Nothing check before reading names or PIN.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateInfoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateInfoResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateInfo2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same as GetInmateInfoCompletedEventArgs; both carry dralaDexInmateInfoResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference without copying; only element 0 matters to Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same check-then-cast order as GetInmateInfoCompletedEventArgs.Result.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateInfoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateInfoResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is a dralaDexInmateStatusResponse. Its IsActive is False both when inactive and
        ''' when omitted.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; UserState returns the value passed here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0 only after the error check; a mismatched element type raises
        ''' InvalidCastException instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateStatusResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateStatusResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateStatus2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same as GetInmateStatusCompletedEventArgs; both carry dralaDexInmateStatusResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same check-then-cast order as GetInmateStatusCompletedEventArgs.Result.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateStatusResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateStatusResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetInmateStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Setting status returns only an outcome, so Result is a dralaDexGenericResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state without checking its length.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The error check runs first; after it, the outcome is found in ResponseCode and
        ''' ResponseMessage of the generic reply.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetInmateStatus2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object array whose element 0 holds the generic reply for this operation.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; stores the array reference and passes error, cancellation and user
        ''' state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on failure or cancellation, then casts element 0 to dralaDexGenericResponse.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexGenericResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexGenericResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is a dralaDexInmateBalanceResponse, with the balance still as text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; nothing is parsed here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' After the check, AccountBalance is still text and InmateID is echoed as text, so numeric
        ''' use needs a parse.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateBalanceResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateBalanceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInmateBalance2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object array whose element 0 holds a dralaDexInmateBalanceResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference and base-class state unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same check-then-cast order as GetInmateBalanceCompletedEventArgs.Result.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexInmateBalanceResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexInmateBalanceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddDebitTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is a dralaDexDebitDepositResponse, carrying the TransactionID and the
        ''' AccountBalance text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; reading Error first avoids the exception Result
        ''' would raise.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0 after the error check; a TransactionID of 0 may mean the reply omitted
        ''' it.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexDebitDepositResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexDebitDepositResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddDebitTime2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object array whose element 0 holds a dralaDexDebitDepositResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference and base-class state unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on failure or cancellation, then casts element 0 to dralaDexDebitDepositResponse.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexDebitDepositResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexDebitDepositResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RefundInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result is a dralaDexCashoutResponse, carrying the TransactionID and the Amount text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and base-class state; nothing is checked until Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' After the check, Amount is still text, so "12.50" must be parsed before any sum or
        ''' comparison.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexCashoutResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexCashoutResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RefundInmate2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object array whose element 0 holds a dralaDexCashoutResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference and passes error, cancellation and user state to the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same check-then-cast order as RefundInmateCompletedEventArgs.Result; a Nothing element
        ''' is returned as Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As dralaDexCashoutResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dralaDexCashoutResponse)
            End Get
        End Property
    End Class
End Namespace
