' Defines the request and response shapes exchanged with an XML web service for inmate debit
' accounts and prepaid accounts, plus one completion-argument class per operation for the
' event-based asynchronous call pattern. The data classes are plain field-backed property bags
' that XmlSerializer fills from or writes to XML elements in the namespace named on each class.
' Each completion-argument class keeps the raw results array it is handed. Its Result property
' first rethrows any stored error or cancellation and only then casts element 0 to the matching
' data class, so callers must read Error or Cancelled, or be ready for an exception, before using
' Result. With Option Strict Off, implicit narrowing conversions and late binding compile in this
' file without explicit casts.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LegacyInmateProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Holds the answer text exactly as the service sends or expects it; no encryption or
        ''' decryption happens in this class, so callers must apply whatever transform the service
        ''' requires.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' An Integer defaults to 0, so an EmailCode that was never set and one that is really 0
        ''' look the same to a reader of this object.
        ''' </summary>
        Private emailCodeField As Integer
        
        ''' <summary>
        ''' No attribute overrides the element name, so XmlSerializer maps this property to an
        ''' element named EncryptedAnswer; renaming the property changes the XML contract.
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
        ''' Setting this to a value outside the service's accepted range is not checked here; any
        ''' validation happens on the service side.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyRefundInmateDebitAcct
        
        ''' <summary>
        ''' Every response class in this namespace carries an AuthCode and a Message, and this one
        ''' carries nothing else, so a refund's outcome can only be read from those two strings.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' Message is a free-text string; nothing here gives it a fixed set of values, so code that
        ''' branches on it depends on the service's exact wording.
        ''' </summary>
        Private messageField As String
        
        ''' <summary>
        ''' A null AuthCode simply leaves the element out when serialized, and a missing element
        ''' leaves the field Nothing after deserialization.
        ''' </summary>
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyGetPrepaidAcctPurchaseDetail
        
        ''' <summary>
        ''' Purchase detail for a prepaid account adds the account number and a fee-and-tax amount
        ''' to the common AuthCode and Message pair.
        ''' </summary>
        Private authCodeField As String
        
        Private prepaidAcctNumberField As String
        
        ''' <summary>
        ''' Stored as a Double, so money amounts are binary approximations; round to cents before
        ''' comparing or showing them, for example 0.1 + 0.2 does not equal 0.3 exactly.
        ''' </summary>
        Private feeAndTaxField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The account number is kept as a String, so leading zeros and non-digit characters
        ''' survive the round trip; do not convert it to a number.
        ''' </summary>
        Public Property PrepaidAcctNumber() As String
            Get
                Return Me.prepaidAcctNumberField
            End Get
            Set
                Me.prepaidAcctNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because a Double cannot be Nothing, a response without this element still yields 0.0
        ''' here, which reads the same as a real zero fee.
        ''' </summary>
        Public Property FeeAndTax() As Double
            Get
                Return Me.feeAndTaxField
            End Get
            Set
                Me.feeAndTaxField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyGetPrepaidAcctInfo
        
        ''' <summary>
        ''' Account lookup returns identity, status and balance in one object; all fields start as
        ''' Nothing or 0 until the serializer fills them.
        ''' </summary>
        Private authCodeField As String
        
        Private accountNumberField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private accountStatusField As String
        
        ''' <summary>
        ''' Backing field for AccountBalance; like the other Double amounts in this namespace it has
        ''' no currency or scale attached.
        ''' </summary>
        Private accountBalanceField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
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
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AccountStatus is plain text here, unlike the typed StatusCode on wsLegacyGetInmateInfo,
        ''' so status checks against this class are string comparisons and are sensitive to case and
        ''' spelling.
        ''' </summary>
        Public Property AccountStatus() As String
            Get
                Return Me.accountStatusField
            End Get
            Set
                Me.accountStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Compare balances with a tolerance or after rounding rather than with =, since the value
        ''' is floating point.
        ''' </summary>
        Public Property AccountBalance() As Double
            Get
                Return Me.accountBalanceField
            End Get
            Set
                Me.accountBalanceField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyGetInmateInfo
        
        ''' <summary>
        ''' Inmate lookup result: identity fields, a typed status and the common AuthCode and
        ''' Message pair.
        ''' </summary>
        Private authCodeField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private inmateIDField As String
        
        ''' <summary>
        ''' The only field in these classes typed as StatusCodesEnum rather than a primitive, so its
        ''' XML text must match one of that type's members for the response to deserialize.
        ''' </summary>
        Private statusCodeField As StatusCodesEnum
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' First and last names are separate strings with no formatting applied; any display name
        ''' must be built by the caller.
        ''' </summary>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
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
        
        ''' <summary>
        ''' InmateID is a String, so identifiers keep their exact textual form, including any
        ''' leading zeros.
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
        ''' Callers compare this against StatusCodesEnum members, not text; contrast
        ''' wsLegacyCreateNewPrepaidAcct.StatusCode, which is a String.
        ''' </summary>
        Public Property StatusCode() As StatusCodesEnum
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyGetInmateDebitAcctBalance
        
        ''' <summary>
        ''' Balance reply for an inmate debit account: a single amount plus the common AuthCode and
        ''' Message.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' A missing Balance element in the reply leaves this at 0.0, indistinguishable from an
        ''' empty account without checking Message or AuthCode.
        ''' </summary>
        Private balanceField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set on the instance sent or read back; no rounding or sign rule is enforced here, so
        ''' negative values pass through unchanged.
        ''' </summary>
        Public Property Balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyGetDebitAcctPurchaseDetail
        
        ''' <summary>
        ''' Debit-account purchase detail carries only the fee-and-tax amount, with no account
        ''' number, unlike wsLegacyGetPrepaidAcctPurchaseDetail.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' Same Double representation as the prepaid variant, so the same rounding care applies
        ''' when adding this to a purchase total.
        ''' </summary>
        Private feeAndTaxField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        Public Property FeeAndTax() As Double
            Get
                Return Me.feeAndTaxField
            End Get
            Set
                Me.feeAndTaxField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyCreateNewPrepaidAcct
        
        ''' <summary>
        ''' Reply for opening a prepaid account; it returns a status string but no account number,
        ''' so the new number is not available from this object.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' Declared as String here, so values are not limited to any fixed set and no enum parsing
        ''' can fail during deserialization.
        ''' </summary>
        Private statusCodeField As String
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Compare this string as text; an empty string and Nothing are different values and both
        ''' may arrive depending on whether the element was present.
        ''' </summary>
        Public Property StatusCode() As String
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyAddFundPrepaidAcct
        
        ''' <summary>
        ''' Reply after funding a prepaid account: the account number and its resulting Balance
        ''' beside AuthCode and Message.
        ''' </summary>
        Private authCodeField As String
        
        Private accountNumberField As String
        
        ''' <summary>
        ''' Holds whatever balance figure the reply carries; nothing in this class computes it from
        ''' an amount added, so it is read as delivered.
        ''' </summary>
        Private balanceField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String so it can be matched textually against
        ''' wsLegacyGetPrepaidAcctInfo.AccountNumber.
        ''' </summary>
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        Public Property Balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class wsLegacyAddFundInmateDebitAcct
        
        ''' <summary>
        ''' Reply after funding an inmate debit account; it has no account number field, unlike the
        ''' prepaid funding reply.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' Defaults to 0.0 when the element is absent, so check Message or AuthCode before treating
        ''' a zero balance as real.
        ''' </summary>
        Private balanceField As Double
        
        Private messageField As String
        
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        Public Property Balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyAddFundInmateDebitAcctCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw return values of the call; element 0 is the operation's reply object and any
        ''' further elements are not read by this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments; the array is stored by
        ''' reference, not copied, so later changes to it by the builder are visible through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' AsyncCompletedEventArgs keeps the exception, the cancelled flag and the caller's
            ' state object, which feed Error, Cancelled, UserState and the check in Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result must not be read blindly: with an error or cancellation recorded, the getter
        ''' throws instead of returning.
        ''' </summary>
        Public ReadOnly Property Result() As wsLegacyAddFundInmateDebitAcct
            Get
                ' Throws a TargetInvocationException wrapping Error when an error was recorded, or
                ' an InvalidOperationException when the call was cancelled, so the cast below only
                ' runs after a completed call.
                Me.RaiseExceptionIfNecessary
                ' A Nothing results array raises NullReferenceException, an empty one raises
                ' IndexOutOfRangeException, and an element of another type raises
                ' InvalidCastException; a Nothing element returns Nothing.
                Return CType(Me.results(0),wsLegacyAddFundInmateDebitAcct)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyAddFundPrepaidAcctCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same construction contract as the debit-account funding arguments: the array reference,
        ''' error, cancel flag and user state are captured once and never changed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyAddFundPrepaidAcct
            Get
                ' Order matters: the error and cancellation check runs before touching the array,
                ' which may not hold a valid reply after a failed call.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the prepaid funding reply; any other type stored there fails
                ' with InvalidCastException.
                Return CType(Me.results(0),wsLegacyAddFundPrepaidAcct)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyCreateNewPrepaidAcctCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyCreateNewPrepaidAcct
            Get
                ' Rethrows a stored failure or cancellation before reading the reply, so a failed
                ' account-creation call never yields a partial object here.
                Me.RaiseExceptionIfNecessary
                ' Returns the same instance held in the array on every read, not a fresh copy, so
                ' changes made through one read are seen by later reads.
                Return CType(Me.results(0),wsLegacyCreateNewPrepaidAcct)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyGetDebitAcctPurchaseDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyGetDebitAcctPurchaseDetail
            Get
                ' Reading Result on a cancelled call throws, so handlers should test Cancelled
                ' first when cancellation is expected.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is expected to be the debit-account purchase detail; other elements of
                ' the array are ignored.
                Return CType(Me.results(0),wsLegacyGetDebitAcctPurchaseDetail)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyGetInmateDebitAcctBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyGetInmateDebitAcctBalance
            Get
                ' The guard makes Result safe to read only after a successful completion;
                ' otherwise the original failure surfaces from this getter.
                Me.RaiseExceptionIfNecessary
                ' When the array holds Nothing at index 0, the cast yields Nothing and callers
                ' must handle a missing balance reply.
                Return CType(Me.results(0),wsLegacyGetInmateDebitAcctBalance)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyGetInmateInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyGetInmateInfo
            Get
                ' Same guard as the other completion arguments: a recorded error or cancellation
                ' turns this read into an exception.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the inmate lookup reply, whose StatusCode is already a
                ' StatusCodesEnum value by this point.
                Return CType(Me.results(0),wsLegacyGetInmateInfo)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyGetPrepaidAcctInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyGetPrepaidAcctInfo
            Get
                ' Checks for a stored error or cancellation before the array is indexed, since a
                ' failed call may leave it Nothing or empty.
                Me.RaiseExceptionIfNecessary
                ' Returns the prepaid account information reply; a wrong type at index 0 ends in
                ' InvalidCastException.
                Return CType(Me.results(0),wsLegacyGetPrepaidAcctInfo)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyGetPrepaidAcctPurchaseDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyGetPrepaidAcctPurchaseDetail
            Get
                ' Rethrows a failed or cancelled purchase-detail call here rather than when the
                ' arguments were built.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be the prepaid purchase detail; further array elements are never
                ' read.
                Return CType(Me.results(0),wsLegacyGetPrepaidAcctPurchaseDetail)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LegacyRefundInmateDebitAcctCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wsLegacyRefundInmateDebitAcct
            Get
                ' Last of the completion classes, with the same contract: a recorded error or
                ' cancellation throws before any result is returned.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the refund reply, whose outcome is only the AuthCode and
                ' Message strings.
                Return CType(Me.results(0),wsLegacyRefundInmateDebitAcct)
            End Get
        End Property
    End Class
    
End Namespace
