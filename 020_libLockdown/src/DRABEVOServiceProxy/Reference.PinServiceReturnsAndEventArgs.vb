' Defines the XML-serializable data objects exchanged with a PIN web service, plus the
' event-argument classes that hand those objects to callers of its asynchronous operations. Each
' data class is a set of private fields behind plain get/set properties. XmlSerializer fills them
' by matching element names to property names. Most reply classes share ErrorCode,
' ErrorDescription, RequestStatus, TransactionID and ExtensionData. Each completed-event class
' keeps the results array it was built with, and when Result is read it first rethrows any stored
' error or cancellation, then casts element 0 to that operation's reply type.
Option Strict On
Option Explicit On


Namespace DRABEVOServiceProxy
    
    ''' <summary>
    ''' The same attribute stack appears on every data class here. Serializable permits runtime
    ''' serialization, DebuggerStepThrough makes the debugger step over the one-line accessors, and
    ''' XmlType fixes the XML namespace of the type. This class pairs an encrypted answer string
    ''' with a numeric email code, and unlike the reply classes it has no status or ExtensionData
    ''' members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents
        
        ''' <summary>
        ''' The encrypted text is held exactly as set or received; nothing in this class encrypts,
        ''' decrypts or checks it, so an unset value stays Nothing.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' An Integer can never be Nothing, so a code that was never set or never read from XML is
        ''' simply 0.
        ''' </summary>
        Private emailCodeField As Integer
        
        ''' <summary>
        ''' No XmlElement attribute renames this property, so XmlSerializer uses the element name
        ''' EncryptedAnswer for it. Renaming the property therefore changes the XML it reads and
        ''' writes, and the same holds for every property in this file.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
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
    ''' A reply that carries only the common status members and no payload.
    ''' PinServiceUpdateInmateCompletedEventArgs.Result casts its result to this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ModifyReturn
        
        ''' <summary>
        ''' Typed as the memberless ExtensionDataObject, so this property can record only whether
        ''' such an element was present, not its contents.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' The error number and its text travel side by side. This class never checks them against
        ''' RequestStatus, so callers must decide which of them to trust.
        ''' </summary>
        Private errorCodeField As Integer
        
        Private errorDescriptionField As String
        
        ''' <summary>
        ''' A Boolean defaults to False, so a reply whose XML omits this element reads the same as
        ''' one that explicitly reports False.
        ''' </summary>
        Private requestStatusField As Boolean
        
        ''' <summary>
        ''' Guid is a value type, so this is never Nothing. If no element was read, it keeps the
        ''' type's default value rather than signalling absence.
        ''' </summary>
        Private transactionIDField As System.Guid
        
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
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
        
        Public Property RequestStatus() As Boolean
            Get
                Return Me.requestStatusField
            End Get
            Set
                Me.requestStatusField = value
            End Set
        End Property
        
        Public Property TransactionID() As System.Guid
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares no members of its own, so an instance of it cannot hold any child content of the
    ''' element it is read from. The explicit Inherits Object adds nothing beyond the default base
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ExtensionDataObject
        
        Inherits Object
    End Class
    
    ''' <summary>
    ''' The reply returned through PinServiceCreateInmateCompletedEventArgs.Result. Beyond the
    ''' common status members it carries IDNum and InmateID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AddAccountReturn
        
        Private extensionDataField As ExtensionDataObject
        
        Private errorCodeField As Integer
        
        Private errorDescriptionField As String
        
        ''' <summary>
        ''' Kept as a String rather than a number, so an identifier such as "007" is kept as "007"
        ''' instead of becoming 7, and no numeric parsing can fail here.
        ''' </summary>
        Private iDNumField As String
        
        ''' <summary>
        ''' Also a String, so any format the service chooses for the identifier passes through
        ''' unchanged.
        ''' </summary>
        Private inmateIDField As String
        
        Private requestStatusField As Boolean
        
        Private transactionIDField As System.Guid
        
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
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
        
        Public Property IDNum() As String
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property
        
        Public Property InmateID() As String
            Get
                Return Me.inmateIDField
            End Get
            Set
                Me.inmateIDField = value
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
        
        Public Property TransactionID() As System.Guid
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The reply returned through PinServicePostTransactionCompletedEventArgs.Result. Besides the
    ''' common status members, it reports the balance after the transaction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DepositReturn
        
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' Single holds about seven significant decimal digits, which bounds how many digits of a
        ''' balance survive being parsed from the XML and read back.
        ''' </summary>
        Private availableBalanceField As Single
        
        Private errorCodeField As Integer
        
        Private errorDescriptionField As String
        
        Private requestStatusField As Boolean
        
        Private transactionIDField As System.Guid
        
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Property AvailableBalance() As Single
            Get
                Return Me.availableBalanceField
            End Get
            Set
                Me.availableBalanceField = value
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
        
        Public Property RequestStatus() As Boolean
            Get
                Return Me.requestStatusField
            End Get
            Set
                Me.requestStatusField = value
            End Set
        End Property
        
        Public Property TransactionID() As System.Guid
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The largest reply, returned through PinServiceGetInfoCompletedEventArgs.Result. It mixes
    ''' String, Integer, Date and Single members with the common status members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetInfoReturn
        
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' Active, Monitor, Record and SelfLearn are all Strings rather than Booleans, so whatever
        ''' text the service sends is kept as is and callers must compare text, not test a flag.
        ''' </summary>
        Private activeField As String
        
        Private alertGroupField As String
        
        ''' <summary>
        ''' Same Single-typed balance as in DepositReturn, with the same limit of about seven
        ''' significant digits.
        ''' </summary>
        Private availableBalanceField As Single
        
        Private callListTypeField As String
        
        Private errorCodeField As Integer
        
        Private errorDescriptionField As String
        
        Private firstNameField As String
        
        Private iDNumField As String
        
        Private inmateAliasField As String
        
        Private lastNameField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' A plain Integer with no range check here. A missing element leaves it at 0, which
        ''' callers cannot tell apart from an explicit zero.
        ''' </summary>
        Private maxCallLengthField As Integer
        
        Private monitorField As String
        
        ''' <summary>
        ''' Date is a value type, so when this element is absent the field stays at Date.MinValue.
        ''' Nothing in this class distinguishes an omitted date from a real one.
        ''' </summary>
        Private reEnableDateField As Date
        
        ''' <summary>
        ''' Same behaviour as ReEnableDate: an absent element leaves the type's default date in
        ''' place.
        ''' </summary>
        Private reEnterDateField As Date
        
        Private recordField As String
        
        Private requestStatusField As Boolean
        
        Private scheduleNameField As String
        
        Private selfLearnField As String
        
        ''' <summary>
        ''' An Integer that defaults to 0 when unset or absent from the XML. No range is enforced
        ''' here.
        ''' </summary>
        Private selfLearnRangeField As Integer
        
        ''' <summary>
        ''' Like the other Date fields, this falls back to Date.MinValue if the element is missing.
        ''' </summary>
        Private selfLearnStartDateField As Date
        
        Private subIDField As String
        
        ''' <summary>
        ''' As in the other replies, this is a Guid value type and keeps its default when no element
        ''' is read.
        ''' </summary>
        Private transactionIDField As System.Guid
        
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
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
        
        Public Property AlertGroup() As String
            Get
                Return Me.alertGroupField
            End Get
            Set
                Me.alertGroupField = value
            End Set
        End Property
        
        Public Property AvailableBalance() As Single
            Get
                Return Me.availableBalanceField
            End Get
            Set
                Me.availableBalanceField = value
            End Set
        End Property
        
        Public Property CallListType() As String
            Get
                Return Me.callListTypeField
            End Get
            Set
                Me.callListTypeField = value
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
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property IDNum() As String
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property
        
        Public Property InmateAlias() As String
            Get
                Return Me.inmateAliasField
            End Get
            Set
                Me.inmateAliasField = value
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
        
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property MaxCallLength() As Integer
            Get
                Return Me.maxCallLengthField
            End Get
            Set
                Me.maxCallLengthField = value
            End Set
        End Property
        
        Public Property Monitor() As String
            Get
                Return Me.monitorField
            End Get
            Set
                Me.monitorField = value
            End Set
        End Property
        
        Public Property ReEnableDate() As Date
            Get
                Return Me.reEnableDateField
            End Get
            Set
                Me.reEnableDateField = value
            End Set
        End Property
        
        Public Property ReEnterDate() As Date
            Get
                Return Me.reEnterDateField
            End Get
            Set
                Me.reEnterDateField = value
            End Set
        End Property
        
        Public Property Record() As String
            Get
                Return Me.recordField
            End Get
            Set
                Me.recordField = value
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
        
        Public Property ScheduleName() As String
            Get
                Return Me.scheduleNameField
            End Get
            Set
                Me.scheduleNameField = value
            End Set
        End Property
        
        Public Property SelfLearn() As String
            Get
                Return Me.selfLearnField
            End Get
            Set
                Me.selfLearnField = value
            End Set
        End Property
        
        Public Property SelfLearnRange() As Integer
            Get
                Return Me.selfLearnRangeField
            End Get
            Set
                Me.selfLearnRangeField = value
            End Set
        End Property
        
        Public Property SelfLearnStartDate() As Date
            Get
                Return Me.selfLearnStartDateField
            End Get
            Set
                Me.selfLearnStartDateField = value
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
        
        Public Property TransactionID() As System.Guid
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The reply returned through PinServiceGetRefundCompletedEventArgs.Result. It adds a refund
    ''' amount to the common status members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RefundReturn
        
        Private extensionDataField As ExtensionDataObject
        
        Private errorCodeField As Integer
        
        Private errorDescriptionField As String
        
        ''' <summary>
        ''' A Single, like the balances elsewhere here, with roughly seven significant digits of
        ''' precision.
        ''' </summary>
        Private refundAmountField As Single
        
        Private requestStatusField As Boolean
        
        Private transactionIDField As System.Guid
        
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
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
        
        Public Property RefundAmount() As Single
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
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
        
        Public Property TransactionID() As System.Guid
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous GetRefund call to its completion handler. The base
    ''' AsyncCompletedEventArgs stores the error, the cancelled flag and the caller's user state,
    ''' and this class adds only the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PinServiceGetRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same array reference the caller passed in. Assigning an array copies the
        ''' reference, not the elements.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can build these event args; handlers
        ''' elsewhere can only read them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RefundReturn
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Either
                ' way, the array is never touched in those cases.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is used and any later elements are ignored. An empty array throws
                ' IndexOutOfRangeException, and a Nothing element yields Nothing through CType.
                Return CType(Me.results(0),RefundReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for the asynchronous GetInfo call: the stored results array is unwrapped as a
    ''' GetInfoReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PinServiceGetInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetInfoReturn
            Get
                ' Reading Result from a handler for a failed or cancelled call throws here, so
                ' handlers should check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' The cast assumes element 0 is a GetInfoReturn. Any other object type makes CType
                ' throw InvalidCastException.
                Return CType(Me.results(0),GetInfoReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous PostTransaction call. Its result type is DepositReturn,
    ''' even though the names do not match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PinServicePostTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DepositReturn
            Get
                ' Rethrows a stored error or cancellation before any result is read, exactly as in
                ' the other event-args classes.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a DepositReturn, or the cast throws InvalidCastException.
                Return CType(Me.results(0),DepositReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous CreateInmate call, whose reply type is
    ''' AddAccountReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PinServiceCreateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AddAccountReturn
            Get
                ' Throws first if the call ended in error or cancellation, so Result is never read
                ' from a failed call.
                Me.RaiseExceptionIfNecessary
                ' The first element of the array is cast to AddAccountReturn, and the rest are
                ' ignored.
                Return CType(Me.results(0),AddAccountReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous UpdateInmate call, whose reply type is the payload-free
    ''' ModifyReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PinServiceUpdateInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ModifyReturn
            Get
                ' The same guard as the other Result getters: an error or cancellation surfaces as
                ' an exception here instead of a value.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a ModifyReturn. Callers then inspect its RequestStatus and
                ' ErrorCode to learn whether the update succeeded.
                Return CType(Me.results(0),ModifyReturn)
            End Get
        End Property
    End Class
    
End Namespace
