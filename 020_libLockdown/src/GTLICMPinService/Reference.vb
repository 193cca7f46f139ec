' Models the replies of a SOAP web service for inmate accounts as XML-serializable classes, along
' with the completion argument types used when its operations run asynchronously. The five reply
' classes derive from WebMethodReply, so each reply carries a transaction id, a success flag, and
' an error code and description next to its own fields. When an asynchronous call finishes, its
' raw results array goes to the matching CompletedEventArgs class. That class's Result property
' first rethrows any stored error or cancellation, then casts the first array element to the reply
' type. Callers should check Error and Cancelled, or be ready to catch, before they read Result.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GTLICMPinService

    ''' <summary>
    ''' Reply to the account add operations; it adds the inmate and sub identifiers to the shared
    ''' fields of WebMethodReply. The XmlType namespace must match the one the service writes, or
    ''' XmlSerializer treats the returned child elements as unknown and these properties stay
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateAccountAddReply
        Inherits WebMethodReply

        ''' <summary>
        ''' Backing fields hold whatever text the service returned, with no validation or trimming,
        ''' and a missing element leaves the field Nothing.
        ''' </summary>
        Private inmateIDField As String

        Private subIDField As String

        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property

        Public Property SubID() As String
            Get
                Return Me.subIDField
            End Get
            Set
                Me.subIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base of all five reply classes. The XmlInclude list tells XmlSerializer about each derived
    ''' type, so an object typed as WebMethodReply can be written and read with an xsi:type naming
    ''' its concrete class. A new reply subclass must be added to this list too, or serializing it
    ''' through the base type raises an InvalidOperationException about an unexpected type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InmateRefundReply)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InmateDepositReply)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InmateGetInfoReply)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InmateAccountModifyReply)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(InmateAccountAddReply))>  _
    Public Class WebMethodReply

        ''' <summary>
        ''' ExtensionDataObject declares no members, so XmlSerializer keeps none of the content that
        ''' arrives inside this element when the reply is read.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Guid is a value type, so when the element is absent the property keeps its default
        ''' instead of becoming Nothing, and absence cannot be told apart from a sent default.
        ''' </summary>
        Private transactionIdField As System.Guid

        ''' <summary>
        ''' RequestStatus defaults to False when its element is missing, so a reply without it reads
        ''' as a failed request rather than raising an error.
        ''' </summary>
        Private requestStatusField As Boolean

        ''' <summary>
        ''' ErrorCode is a plain Integer that defaults to 0. Nothing here ties particular codes to
        ''' RequestStatus, so callers should read the code together with RequestStatus and
        ''' ErrorDescription.
        ''' </summary>
        Private errorCodeField As Integer

        Private errorDescriptionField As String

        ''' <summary>
        ''' Exposes the member-less ExtensionDataObject; setting it has no effect on the other reply
        ''' fields.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        Public Property TransactionId() As System.Guid
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property

        Public Property RequestStatus() As Boolean
            Get
                Return Me.requestStatusField
            End Get
            Set
                Me.requestStatusField = value
            End Set
        End Property

        Public Property ErrorCode() As Integer
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property

        Public Property ErrorDescription() As String
            Get
                Return Me.errorDescriptionField
            End Get
            Set
                Me.errorDescriptionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Member-less type that only gives WebMethodReply.ExtensionData a serializable shape; it holds
    ''' no state of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ExtensionDataObject
    End Class

    ''' <summary>
    ''' Pairs an encrypted answer string with an integer email code. It does not derive from
    ''' WebMethodReply and is not in that class's XmlInclude list, so it cannot be carried where a
    ''' WebMethodReply is expected and has no status or error fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents

        ''' <summary>
        ''' The answer is stored and serialized exactly as given; this class does no encryption or
        ''' decryption.
        ''' </summary>
        Private encryptedAnswerField As String

        Private emailCodeField As Integer

        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property

        ''' <summary>
        ''' EmailCode is an Integer, so an absent element leaves it at 0 rather than Nothing.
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

    ''' <summary>
    ''' Refund reply, the only reply class here with a numeric amount field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateRefundReply
        Inherits WebMethodReply

        ''' <summary>
        ''' Single holds about seven significant digits. For example, 123456.78 is stored as the
        ''' nearest Single, 123456.78125, so convert to Decimal and round before comparing or
        ''' summing refund amounts.
        ''' </summary>
        Private refundAmountField As Single

        Public Property RefundAmount() As Single
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deposit replies add no fields, so success or failure shows only through the inherited
    ''' RequestStatus, ErrorCode and ErrorDescription. The class is still listed in the base class's
    ''' XmlInclude set, so it can travel as a WebMethodReply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateDepositReply
        Inherits WebMethodReply
    End Class

    ''' <summary>
    ''' Account detail reply. Every field is a String, including Balance, Active, MaxPanAllowed and
    ''' the length fields, so any numeric or flag meaning must be parsed by the caller, and each
    ''' missing element arrives as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateGetInfoReply
        Inherits WebMethodReply

        Private inmateIDField As String

        Private subIDField As String

        ''' <summary>
        ''' Balance is text. Parsing "12.50" with a culture that uses a comma as the decimal
        ''' separator treats the dot as a group separator and gives 1250, so use an invariant
        ''' culture before any arithmetic.
        ''' </summary>
        Private balanceField As String

        ''' <summary>
        ''' Active is text too. Boolean.Parse accepts only "True" or "False" (any case, surrounding
        ''' whitespace allowed) and throws FormatException on other text such as "1", so a direct
        ''' parse depends on the exact values the service sends.
        ''' </summary>
        Private activeField As String

        Private firstNameField As String

        Private middleNameField As String

        Private lastNameField As String

        Private descriptionField As String

        ''' <summary>
        ''' MaxPanAllowed is a String, so compare it numerically only after converting it.
        ''' </summary>
        Private maxPanAllowedField As String

        Private pINGroupField As String

        Private uniqueCollectField As String

        Private uniqueDebitField As String

        ''' <summary>
        ''' The three length fields are strings as well. Integer.TryParse returns False for Nothing
        ''' or non-numeric text, which is the way to detect an absent or unusable length before
        ''' treating it as a count.
        ''' </summary>
        Private uniqueCollectLenField As String

        Private uniqueDebitLenField As String

        Private uniqueBothLenField As String

        ''' <summary>
        ''' The three reset fields follow the same string convention as the unique fields above; no
        ''' relation between them is enforced in this class.
        ''' </summary>
        Private uniqueResetCollectField As String

        Private uniqueResetDebitField As String

        Private uniqueResetBothField As String

        ''' <summary>
        ''' XmlSerializer matches elements by name, so a property added here without a matching
        ''' element in the service's reply stays Nothing.
        ''' </summary>
        Private locationField As String

        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property

        Public Property SubID() As String
            Get
                Return Me.subIDField
            End Get
            Set
                Me.subIDField = value
            End Set
        End Property

        Public Property Balance() As String
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property

        Public Property Active() As String
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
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

        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property MaxPanAllowed() As String
            Get
                Return Me.maxPanAllowedField
            End Get
            Set
                Me.maxPanAllowedField = value
            End Set
        End Property

        Public Property PINGroup() As String
            Get
                Return Me.pINGroupField
            End Get
            Set
                Me.pINGroupField = value
            End Set
        End Property

        Public Property UniqueCollect() As String
            Get
                Return Me.uniqueCollectField
            End Get
            Set
                Me.uniqueCollectField = value
            End Set
        End Property

        Public Property UniqueDebit() As String
            Get
                Return Me.uniqueDebitField
            End Get
            Set
                Me.uniqueDebitField = value
            End Set
        End Property

        Public Property UniqueCollectLen() As String
            Get
                Return Me.uniqueCollectLenField
            End Get
            Set
                Me.uniqueCollectLenField = value
            End Set
        End Property

        Public Property UniqueDebitLen() As String
            Get
                Return Me.uniqueDebitLenField
            End Get
            Set
                Me.uniqueDebitLenField = value
            End Set
        End Property

        Public Property UniqueBothLen() As String
            Get
                Return Me.uniqueBothLenField
            End Get
            Set
                Me.uniqueBothLenField = value
            End Set
        End Property

        Public Property UniqueResetCollect() As String
            Get
                Return Me.uniqueResetCollectField
            End Get
            Set
                Me.uniqueResetCollectField = value
            End Set
        End Property

        Public Property UniqueResetDebit() As String
            Get
                Return Me.uniqueResetDebitField
            End Get
            Set
                Me.uniqueResetDebitField = value
            End Set
        End Property

        Public Property UniqueResetBoth() As String
            Get
                Return Me.uniqueResetBothField
            End Get
            Set
                Me.uniqueResetBothField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InmateAccountModifyReply
        Inherits WebMethodReply

        Private inmateIDField As String

        Private subIDField As String

        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
            End Set
        End Property

        Public Property SubID() As String
            Get
                Return Me.subIDField
            End Get
            Set
                Me.subIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the account add call. Every completion class below repeats this
    ''' pattern: the constructor stores the raw results array and passes error, cancellation and
    ''' user state to AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values of the finished call. Only element 0 is read, and its length is not
        ''' checked, so an empty array makes Result throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly creates these arguments. The array reference is
        ''' stored as passed, so later changes to that array show through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountAddReply
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, otherwise an InvalidOperationException if it was cancelled. The
                ' cast below is reached only for a call that completed.
                Me.RaiseExceptionIfNecessary
                ' CType from Object throws InvalidCastException if element 0 is another type and
                ' returns Nothing if the element is Nothing, so a completed call can still yield a
                ' Nothing reply.
                Return CType(Me.results(0),InmateAccountAddReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountAddV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountAddReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountAddReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountAddV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountAddReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountAddReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountModifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountModifyV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateAccountModifyV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateUpdatePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateUpdatePinV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateUpdatePinV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateAccountModifyReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateAccountModifyReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateGetInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateGetInfoReply
            Get
                Me.RaiseExceptionIfNecessary
                ' A cast failure here surfaces as InvalidCastException from the property getter,
                ' not through Error, since Error holds only what the constructor was given.
                Return CType(Me.results(0),InmateGetInfoReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateDepositCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateDepositReply
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InmateDepositReply)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ICMServiceInmateRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InmateRefundReply
            Get
                Me.RaiseExceptionIfNecessary
                ' A call can fail in two ways that surface differently. An error stored in these
                ' arguments makes Result throw, while a failure reported inside the reply arrives
                ' as a normal object with RequestStatus False.
                Return CType(Me.results(0),InmateRefundReply)
            End Get
        End Property
    End Class

End Namespace
