' Defines the data shapes exchanged with a remote web service, and the event-argument classes that
' deliver results of its asynchronous calls. The data classes are plain property bags. Each public
' read/write property wraps one private field with no validation, so XmlSerializer can map them to
' and from XML elements in the namespace named by their XmlType attributes. When an asynchronous
' call finishes, an object array holding the deserialized response at index 0 is passed, with any
' error, the cancel flag and the caller's state, to a Friend constructor of the matching
' event-args class. Reading Result then first rethrows any failure or cancellation, and only after
' that casts element 0 to PinInfoResult, PinInfoResultII or PinDebitInfoResult.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LatticeDebitTimeProxy
    
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor and public read/write properties,
    ''' which the implicit constructor and the field-backed properties below provide. Serializable
    ''' lets formatters that work on fields copy the private fields directly. DebuggerStepThrough
    ''' makes the debugger step over these accessors. Since no XmlElement attributes are present,
    ''' each XML element name is the property name exactly, so renaming a property changes what goes
    ''' over the wire.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents
        
        ''' <summary>
        ''' Holds the value exactly as assigned; nothing in this class encrypts, decrypts or checks
        ''' it.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' Defaults to 0 when never set. With no matching Specified flag, XmlSerializer always
        ''' writes this Integer, so a receiver sees 0 both for "not set" and for a real zero.
        ''' </summary>
        Private emailCodeField As Integer
        
        '''<remarks/>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                ' Accepts Nothing without complaint; for a null String without IsNullable,
                ' XmlSerializer leaves the element out of the XML entirely.
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                ' Any Integer is accepted, including negatives, because no range is enforced here.
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PinDebitInfoResult
        
        ''' <summary>
        ''' Typed as the empty ExtensionDataObject class declared in this namespace. Having no
        ''' members, it carries no data through XmlSerializer; a set instance is written as an empty
        ''' element and Nothing is omitted.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' Boolean defaults to False and is always serialized, so an absent element on the incoming
        ''' side also reads as False.
        ''' </summary>
        Private pinFoundField As Boolean
        
        ''' <summary>
        ''' Pin and APin are independent strings; nothing here keeps them consistent with each other
        ''' or with PinFound.
        ''' </summary>
        Private pinField As String
        
        Private aPinField As String
        
        Private pinNameField As String
        
        Private docIdField As String
        
        Private site_IdField As String
        
        ''' <summary>
        ''' Balance and Reserve are strings, not numbers, so callers must parse them. For example,
        ''' Decimal.Parse on a Nothing value throws ArgumentNullException, and the accepted formats
        ''' depend on the culture used.
        ''' </summary>
        Private balanceField As String
        
        Private reserveField As String
        
        ''' <summary>
        ''' A separate flag from PinFound; this class does not relate the two, so a caller must test
        ''' each one it relies on.
        ''' </summary>
        Private statusField As Boolean
        
        ''' <summary>
        ''' Text returned alongside Status; it may be Nothing when the element is absent from the
        ''' XML.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing this with Nothing simply drops the element on the next serialization.
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinFound() As Boolean
            Get
                Return Me.pinFoundField
            End Get
            Set
                ' Setting PinFound has no side effect on any other field, since every property
                ' here is an independent store.
                Me.pinFoundField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property APin() As String
            Get
                Return Me.aPinField
            End Get
            Set
                Me.aPinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinName() As String
            Get
                Return Me.pinNameField
            End Get
            Set
                Me.pinNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocId() As String
            Get
                Return Me.docIdField
            End Get
            Set
                Me.docIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Site_Id() As String
            Get
                Return Me.site_IdField
            End Get
            Set
                Me.site_IdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As String
            Get
                Return Me.balanceField
            End Get
            Set
                ' Any text is stored, including non-numeric text; a bad value only fails when a
                ' caller tries to parse it.
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reserve() As String
            Get
                Return Me.reserveField
            End Get
            Set
                Me.reserveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Boolean
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ExtensionDataObject
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PinInfoResultII
        
        ''' <summary>
        ''' Holds the same fields as PinInfoResult in the same order, plus a trailing Birthday. The
        ''' two types are unrelated classes, so code handling both must copy values by hand.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        Private pinField As String
        
        Private aPinField As String
        
        Private pinNameField As String
        
        ''' <summary>
        ''' ActivationDate and EntDate are kept as raw strings. Converting them with DateTime.Parse
        ''' depends on the current culture and throws FormatException on unrecognized text.
        ''' </summary>
        Private activationDateField As String
        
        Private tmClassField As String
        
        Private entDateField As String
        
        Private recLevelField As String
        
        ''' <summary>
        ''' Active, svRequired and AllowedOnly are Booleans that default to False and are always
        ''' written, unlike the string fields, which vanish from the XML when Nothing.
        ''' </summary>
        Private activeField As Boolean
        
        Private cPIField As String
        
        Private site_IdField As String
        
        ''' <summary>
        ''' Kept under its own name with a lowercase first letter. Because the element name follows
        ''' the property name, changing that casing would stop the property from matching incoming
        ''' XML.
        ''' </summary>
        Private svRequiredField As Boolean
        
        Private svStatusField As String
        
        Private rFIDField As String
        
        Private pinClassField As String
        
        Private allowedOnlyField As Boolean
        
        Private pin2Field As String
        
        Private docIdField As String
        
        Private mailBoxField As String
        
        ''' <summary>
        ''' Backs the property named KeyField; the doubled suffix only comes from adding "Field" to
        ''' that name.
        ''' </summary>
        Private keyFieldField As String
        
        Private balanceField As String
        
        Private reserveField As String
        
        Private pinFoundField As Boolean
        
        Private statusField As Boolean
        
        Private messageField As String
        
        ''' <summary>
        ''' The only field absent from PinInfoResult. Deserializing an XML element named Birthday
        ''' into PinInfoResult would not fill any property.
        ''' </summary>
        Private birthdayField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property APin() As String
            Get
                Return Me.aPinField
            End Get
            Set
                Me.aPinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinName() As String
            Get
                Return Me.pinNameField
            End Get
            Set
                Me.pinNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set
                Me.activationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TmClass() As String
            Get
                Return Me.tmClassField
            End Get
            Set
                Me.tmClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntDate() As String
            Get
                Return Me.entDateField
            End Get
            Set
                Me.entDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set
                Me.recLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CPI() As String
            Get
                Return Me.cPIField
            End Get
            Set
                Me.cPIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Site_Id() As String
            Get
                Return Me.site_IdField
            End Get
            Set
                Me.site_IdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property svRequired() As Boolean
            Get
                ' The element name is svRequired exactly as written, so XML matching is
                ' case-sensitive here.
                Return Me.svRequiredField
            End Get
            Set
                Me.svRequiredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property svStatus() As String
            Get
                Return Me.svStatusField
            End Get
            Set
                Me.svStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RFID() As String
            Get
                Return Me.rFIDField
            End Get
            Set
                Me.rFIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinClass() As String
            Get
                Return Me.pinClassField
            End Get
            Set
                Me.pinClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AllowedOnly() As Boolean
            Get
                Return Me.allowedOnlyField
            End Get
            Set
                Me.allowedOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pin2() As String
            Get
                Return Me.pin2Field
            End Get
            Set
                Me.pin2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocId() As String
            Get
                Return Me.docIdField
            End Get
            Set
                Me.docIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MailBox() As String
            Get
                Return Me.mailBoxField
            End Get
            Set
                Me.mailBoxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyField() As String
            Get
                Return Me.keyFieldField
            End Get
            Set
                ' Stores the value as given; nothing in this class enforces uniqueness or format.
                Me.keyFieldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As String
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reserve() As String
            Get
                Return Me.reserveField
            End Get
            Set
                Me.reserveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinFound() As Boolean
            Get
                Return Me.pinFoundField
            End Get
            Set
                Me.pinFoundField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Boolean
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Birthday() As String
            Get
                ' Returned as a string with no date parsing; an empty or missing element yields an
                ' empty string or Nothing respectively.
                Return Me.birthdayField
            End Get
            Set
                ' Adding or reordering properties may change the order of elements written to the
                ' XML, which matters if the service expects a fixed sequence.
                Me.birthdayField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PinInfoResult
        
        ''' <summary>
        ''' Shares every field name and type with PinInfoResultII except Birthday, and is the result
        ''' type of the add, change, get-info and update calls without the II suffix.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        Private pinField As String
        
        Private aPinField As String
        
        Private pinNameField As String
        
        Private activationDateField As String
        
        Private tmClassField As String
        
        Private entDateField As String
        
        Private recLevelField As String
        
        Private activeField As Boolean
        
        Private cPIField As String
        
        Private site_IdField As String
        
        Private svRequiredField As Boolean
        
        Private svStatusField As String
        
        Private rFIDField As String
        
        Private pinClassField As String
        
        Private allowedOnlyField As Boolean
        
        Private pin2Field As String
        
        Private docIdField As String
        
        Private mailBoxField As String
        
        Private keyFieldField As String
        
        Private balanceField As String
        
        Private reserveField As String
        
        Private pinFoundField As Boolean
        
        ''' <summary>
        ''' Same independent flag as in the other result types; nothing here ties it to PinFound or
        ''' Active.
        ''' </summary>
        Private statusField As Boolean
        
        ''' <summary>
        ''' Any text is stored without checks, and a Nothing value omits the element on
        ''' serialization.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property APin() As String
            Get
                Return Me.aPinField
            End Get
            Set
                Me.aPinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinName() As String
            Get
                Return Me.pinNameField
            End Get
            Set
                Me.pinNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActivationDate() As String
            Get
                Return Me.activationDateField
            End Get
            Set
                ' Stored verbatim; no check that the text is a valid date.
                Me.activationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TmClass() As String
            Get
                Return Me.tmClassField
            End Get
            Set
                Me.tmClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntDate() As String
            Get
                Return Me.entDateField
            End Get
            Set
                Me.entDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecLevel() As String
            Get
                Return Me.recLevelField
            End Get
            Set
                Me.recLevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CPI() As String
            Get
                Return Me.cPIField
            End Get
            Set
                Me.cPIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Site_Id() As String
            Get
                Return Me.site_IdField
            End Get
            Set
                Me.site_IdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property svRequired() As Boolean
            Get
                Return Me.svRequiredField
            End Get
            Set
                Me.svRequiredField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property svStatus() As String
            Get
                Return Me.svStatusField
            End Get
            Set
                Me.svStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RFID() As String
            Get
                Return Me.rFIDField
            End Get
            Set
                Me.rFIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinClass() As String
            Get
                Return Me.pinClassField
            End Get
            Set
                Me.pinClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AllowedOnly() As Boolean
            Get
                Return Me.allowedOnlyField
            End Get
            Set
                Me.allowedOnlyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pin2() As String
            Get
                Return Me.pin2Field
            End Get
            Set
                Me.pin2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocId() As String
            Get
                Return Me.docIdField
            End Get
            Set
                Me.docIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MailBox() As String
            Get
                Return Me.mailBoxField
            End Get
            Set
                Me.mailBoxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyField() As String
            Get
                Return Me.keyFieldField
            End Get
            Set
                Me.keyFieldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As String
            Get
                Return Me.balanceField
            End Get
            Set
                ' No numeric conversion happens on set, so "12.50" and "abc" are stored alike.
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reserve() As String
            Get
                Return Me.reserveField
            End Get
            Set
                Me.reserveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PinFound() As Boolean
            Get
                Return Me.pinFoundField
            End Get
            Set
                Me.pinFoundField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Boolean
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeAddPinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array passed to the constructor; assignment keeps the same array reference
        ''' rather than a copy. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create instances; outside callers only
        ''' receive them in completion events.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancel flag and the caller's state, which drive
            ' RaiseExceptionIfNecessary and the Error, Cancelled and UserState properties.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResult
            Get
                ' Throws before any result is touched: a TargetInvocationException wrapping the
                ' error when Error is set, or an InvalidOperationException when the call was
                ' cancelled. So Result is readable only after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' If results is Nothing this throws NullReferenceException, and if it is empty it
                ' throws IndexOutOfRangeException. An element of another type throws
                ' InvalidCastException, while a Nothing element returns Nothing.
                Return CType(Me.results(0),PinInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeAddPinIICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the add-pin args, but element 0 is expected to be a
        ''' PinInfoResultII.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResultII
            Get
                ' Rethrowing comes first so that a failed call never reaches the cast of a
                ' possibly empty results array.
                Me.RaiseExceptionIfNecessary
                ' Casts to PinInfoResultII; handing this class a PinInfoResult in element 0 would
                ' fail with InvalidCastException, since the two classes are unrelated.
                Return CType(Me.results(0),PinInfoResultII)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeChangePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Carries the outcome of the change-pin call, read from element 0 as a PinInfoResult.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResult
            Get
                ' Throws on error or cancellation, exactly as in the other completion args.
                Me.RaiseExceptionIfNecessary
                ' Returns the same object stored in the array on every read; repeated reads do not
                ' rebuild it.
                Return CType(Me.results(0),PinInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeGetPinDebitBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The debit-balance call result sits in element 0 as a PinDebitInfoResult, the smaller
        ''' type with Balance and Reserve as strings.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinDebitInfoResult
            Get
                ' Must run before the cast: on an error the results array may not hold a valid
                ' object.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so callers should check the result before
                ' reading Balance.
                Return CType(Me.results(0),PinDebitInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeGetPinInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the get-pin-info result, typed as PinInfoResult without the Birthday field.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResult
            Get
                ' Throws on error or cancellation before Result returns.
                Me.RaiseExceptionIfNecessary
                ' Any extra array elements beyond index 0 are ignored.
                Return CType(Me.results(0),PinInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeGetPinInfoIICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern, with element 0 expected to be a PinInfoResultII that includes Birthday.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResultII
            Get
                ' A cancelled call makes this throw InvalidOperationException even if results
                ' holds data.
                Me.RaiseExceptionIfNecessary
                ' Throws InvalidCastException if element 0 is not a PinInfoResultII.
                Return CType(Me.results(0),PinInfoResultII)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeUpdatePinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Update-pin completion args; element 0 is read as a PinInfoResult.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResult
            Get
                ' Throws on error or cancellation, exactly as the other Result getters do.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast without a type check; a Nothing element comes back as Nothing.
                Return CType(Me.results(0),PinInfoResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeUpdatePinIICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Update-pin-II completion args; element 0 is read as a PinInfoResultII.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinInfoResultII
            Get
                ' Throws on error or cancellation before returning.
                Me.RaiseExceptionIfNecessary
                ' Shares the cast rules of the other II getters: Nothing passes through, and a
                ' wrong type throws.
                Return CType(Me.results(0),PinInfoResultII)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LatticeUpdatePinDebitBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outcome of the debit-balance update, read from element 0 as a
        ''' PinDebitInfoResult, the same type the get-balance args return.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PinDebitInfoResult
            Get
                ' A failure stored in the base class surfaces here as a TargetInvocationException
                ' whose InnerException is the original error.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to PinDebitInfoResult; an empty results array throws
                ' IndexOutOfRangeException instead.
                Return CType(Me.results(0),PinDebitInfoResult)
            End Get
        End Property
    End Class
    
End Namespace
