' Describes the request and reply shapes for account operations (opening, lookup, deposit, refund,
' PIN change, renaming, closing and a transaction listing) as plain property bags that
' XmlSerializer converts to and from XML in one shared namespace. Request types carry user,
' password, requestID and a common set of identifying fields. Each …Result type drops the
' credentials, adds replyCode and replyText, and keeps the identifying fields. Every property
' reads or writes its backing field directly, so validation, formatting and the meaning of reply
' codes belong to the code that fills or reads these objects. The types share no state and need no
' call order.
Namespace LANVAVIO

    ''' <summary>
    ''' Asks for the transactions of one account between startDate and endDate. It is the only type
    ''' here with a date range, and unlike most requests it has no comment. XmlType puts the type in
    ''' the given XML namespace, so changing that string changes the qualified names XmlSerializer
    ''' writes and expects when reading.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class GetAccountTransactions

        ''' <summary>
        ''' Every String field in this file starts as Nothing. XmlSerializer omits the element for a
        ''' Nothing string, so a credential left unset is absent from the XML rather than sent as an
        ''' empty element.
        ''' </summary>
        Private userField As String
        ''' <summary>
        ''' Held exactly as assigned. No class in this file transforms it, so the text placed here
        ''' is the text written into the XML.
        ''' </summary>
        Private passwordField As String
        ''' <summary>
        ''' Each …Result type has a requestID of the same name, so calling code can pair a reply
        ''' with its request by comparing the two strings. These classes perform no such check and
        ''' generate no identifier.
        ''' </summary>
        Private requestIDField As String
        ''' <summary>
        ''' systemId and sourceId are opaque strings passed through untouched. No allowed values are
        ''' defined in this file, so any text, including an empty string, is accepted.
        ''' </summary>
        Private systemIdField As String
        Private sourceIdField As String
        ''' <summary>
        ''' accountId, inmateId and inmateSystemId are three independent strings. Nothing requires
        ''' any of them or checks that they refer to the same record, so which one selects the
        ''' account is decided outside these types.
        ''' </summary>
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        ''' <summary>
        ''' The one field here not typed String. Its XML form comes from the AccountType type rather
        ''' than from this class, and with no initializer it keeps that type's default value until
        ''' accountType is assigned.
        ''' </summary>
        Private accountTypeField As AccountType
        ''' <summary>
        ''' Dates travel as text: nothing parses or orders startDate and endDate. An endDate earlier
        ''' than startDate, or text that is not a date at all, is stored and serialized unchanged,
        ''' so producing the expected format falls to the code that sets them.
        ''' </summary>
        Private startDateField As String
        Private endDateField As String
        ''' <summary>
        ''' timeStamp is a string rather than DateTime, so the serializer applies no date formatting
        ''' or time-zone conversion and the text goes out exactly as set.
        ''' </summary>
        Private timeStampField As String

        ''' <summary>
        ''' XmlSerializer writes each public read/write property as an element named exactly like
        ''' the property, lower-case first letter included. Renaming or re-casing one therefore
        ''' changes the XML both sides must agree on. The private backing fields play no part in the
        ''' XML.
        ''' </summary>
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                ' Setters store the value with no checks or side effects. Assigning Nothing, an
                ' empty string or the same value twice simply overwrites the field.
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Exposed with its own type, so when XML is read the element's text has to convert to
        ''' AccountType for deserialization to succeed, whereas a String property would take any
        ''' text.
        ''' </summary>
        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Passing Nothing to startDate drops its element from the serialized request, while an
        ''' empty string writes an empty element; these are two distinct XML forms.
        ''' </summary>
        Public Property startDate() As String
            Get
                Return Me.startDateField
            End Get
            Set(value As String)
                Me.startDateField = value
            End Set
        End Property

        ''' <summary>
        ''' No relation to startDate is enforced. Each setter works alone, so the two dates may be
        ''' set in either order or left unset independently.
        ''' </summary>
        Public Property endDate() As String
            Get
                Return Me.endDateField
            End Get
            Set(value As String)
                Me.endDateField = value
            End Set
        End Property

        ''' <summary>
        ''' After deserialization timeStamp holds the raw element text, or Nothing when the element
        ''' was missing. Callers that need a DateTime must parse it themselves.
        ''' </summary>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a PIN change: replyCode and replyText replace user and password, the identifying
    ''' fields match PinChange, and the pin comes back in its own field. There is no comment field,
    ''' so a comment sent with PinChange has no slot in this reply.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class PinChangeResult

        ''' <summary>
        ''' Status of the reply as text. No code here gives any value a meaning, so deciding success
        ''' or failure happens where the object is read. Nothing means the element was absent from
        ''' the received XML.
        ''' </summary>
        Private replyCodeField As String
        ''' <summary>
        ''' Human-readable text kept apart from replyCode, so callers can branch on the code and
        ''' show or log the text without parsing it.
        ''' </summary>
        Private replyTextField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        ''' <summary>
        ''' String, not a number, so leading zeros survive a round trip: "0042" stays four
        ''' characters, where an integer property would read back as 42.
        ''' </summary>
        Private pinField As String
        Private timeStampField As String

        ''' <summary>
        ''' Reply properties are ordinary read/write properties. XmlSerializer fills them through
        ''' these setters when reading a reply, and nothing stops later code from changing them
        ''' afterwards.
        ''' </summary>
        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' No length or digit check runs here; the setter stores whatever text arrives.
        ''' </summary>
        Public Property pin() As String
            Get
                Return Me.pinField
            End Get
            Set(value As String)
                Me.pinField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request to set a PIN: the identifying fields select the account and pin carries the new
    ''' value. Compared with PinChangeResult it adds user, password and comment and lacks replyCode
    ''' and replyText.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class PinChange

        ''' <summary>
        ''' Credentials live on each request object, not in shared state, so every new request must
        ''' have user and password set again. None of these types copies them from another instance.
        ''' </summary>
        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        ''' <summary>
        ''' Requested PIN as text. Values such as "12a" or an empty string are accepted and
        ''' serialized as given, so any PIN rule lives outside this class.
        ''' </summary>
        Private pinField As String
        Private timeStampField As String
        ''' <summary>
        ''' Optional free text; left as Nothing it adds no element to the request.
        ''' </summary>
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        ''' <summary>
        ''' Uniqueness of requestID rests entirely on what the caller assigns. Two requests carrying
        ''' the same string are indistinguishable to these classes.
        ''' </summary>
        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' The same property name pin appears on PinChangeResult, OpenAccount and
        ''' OpenAccountResult, so the element named pin carries the PIN in every type that has one.
        ''' </summary>
        Public Property pin() As String
            Get
                Return Me.pinField
            End Get
            Set(value As String)
                Me.pinField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        ''' <summary>
        ''' comment is the last property declared. Without explicit Order values XmlSerializer
        ''' follows the member order reflection reports, normally declaration order, so moving
        ''' properties can reorder the XML.
        ''' </summary>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a close request. Beyond the shared reply fields it adds accountStatus, so the
    ''' account's reported state arrives next to replyCode. The Serializable attribute also lets
    ''' runtime formatters serialize the private fields, whose names differ from the XML element
    ''' names, so renaming a backing field affects that form but not the XML.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class CloseAccountResult

        ''' <summary>
        ''' Shared reply prefix: replyCode and replyText come first in every …Result type in this
        ''' file.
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
        ''' Typed by AccountStatus, as accountType is by its own type. With no initializer it holds
        ''' that type's default until set, including after reading XML in which the element is
        ''' missing.
        ''' </summary>
        Private accountStatusField As AccountStatus
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Whether accountStatus shows a closed account is not checked here; the class stores
        ''' whatever status the reply held.
        ''' </summary>
        Public Property accountStatus() As AccountStatus
            Get
                Return Me.accountStatusField
            End Get
            Set(value As AccountStatus)
                Me.accountStatusField = value
            End Set
        End Property

        ''' <summary>
        ''' timeStamp is the last element of every type in this file that has no comment field, and
        ''' comes just before comment in those that do.
        ''' </summary>
        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request to close an account: the GetAccount fields plus comment, with no amount or status
    ''' field of its own.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class CloseAccount

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        Private timeStampField As String
        ''' <summary>
        ''' The comment travels only in the request; CloseAccountResult has no matching field to
        ''' return it.
        ''' </summary>
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        ''' <summary>
        ''' No length limit is applied to comment here, so long text is serialized whole.
        ''' </summary>
        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Lookup reply and the widest reply type here. Besides the shared reply fields it carries the
    ''' three name parts, amount and accountStatus, fifteen fields in all. DebuggerStepThrough on
    ''' each class makes the debugger step over these accessors rather than into them.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class GetAccountResult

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
        ''' The three name parts are independent strings. Nothing joins or trims them, so building a
        ''' display name, and skipping a Nothing middleName, is up to the reader.
        ''' </summary>
        Private firstNameField As String
        Private middleNameField As String
        Private lastNameField As String
        ''' <summary>
        ''' Amount as text with no numeric or culture handling. "12.50" and "12,50" are both stored
        ''' verbatim, and any arithmetic needs an explicit parse with a chosen culture, since the
        ''' two read differently under different cultures.
        ''' </summary>
        Private amountField As String
        ''' <summary>
        ''' Present here and on CloseAccountResult only; the other replies carry no account status.
        ''' </summary>
        Private accountStatusField As AccountStatus
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property middleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set(value As String)
                Me.middleNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Because amount is a String, a missing element and a zero amount stay distinct. The first
        ''' leaves Nothing; the second leaves whatever text the XML held, such as "0".
        ''' </summary>
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer assigns accountStatus only when its element is present; otherwise the
        ''' field keeps the default it had after construction.
        ''' </summary>
        Public Property accountStatus() As AccountStatus
            Get
                Return Me.accountStatusField
            End Get
            Set(value As AccountStatus)
                Me.accountStatusField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Lookup request carrying only credentials, requestID, the identifying fields and timeStamp.
    ''' GetAccountResult holds the matching identifying fields plus names, amount and status.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class GetAccount

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        ''' <summary>
        ''' In every type here, sourceId sits right after systemId, and both follow requestID. The
        ''' identifying block therefore has the same order in requests and replies.
        ''' </summary>
        Private systemIdField As String
        Private sourceIdField As String
        ''' <summary>
        ''' An empty accountId is accepted like any other value. Nothing here decides whether a
        ''' lookup goes by accountId or by the inmate identifiers.
        ''' </summary>
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        Private timeStampField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to opening an account. It carries the name parts and pin next to the shared reply
    ''' fields, but no amount, accountStatus or comment.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class OpenAccountResult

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
        ''' The names come back under firstName, middleName and lastName, the same element names
        ''' OpenAccount uses, so request and reply values can be compared field by field.
        ''' </summary>
        Private firstNameField As String
        Private middleNameField As String
        Private lastNameField As String
        ''' <summary>
        ''' A pin appears in this reply as well as in OpenAccount. The two are separate strings, and
        ''' nothing here compares them.
        ''' </summary>
        Private pinField As String
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property middleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set(value As String)
                Me.middleNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property pin() As String
            Get
                Return Me.pinField
            End Get
            Set(value As String)
                Me.pinField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request to open an account and the widest request here, with fifteen fields: the identifying
    ''' block plus the three name parts, pin and comment.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class OpenAccount

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        ''' <summary>
        ''' Name fields sent when opening. UpdateAccountName uses the same three names, while
        ''' UpdateAccountNameResult prefixes them with new.
        ''' </summary>
        Private firstNameField As String
        Private middleNameField As String
        Private lastNameField As String
        ''' <summary>
        ''' Initial PIN for the new account, stored as text like every other pin field here.
        ''' </summary>
        Private pinField As String
        Private timeStampField As String
        ''' <summary>
        ''' Apart from the credentials, comment is the only field of OpenAccount that
        ''' OpenAccountResult lacks.
        ''' </summary>
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property middleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set(value As String)
                Me.middleNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property pin() As String
            Get
                Return Me.pinField
            End Get
            Set(value As String)
                Me.pinField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a deposit, carrying amount alongside the shared reply fields. It matches
    ''' DepositAccount without the credentials and comment.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class DepositAccountResult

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
        ''' Amount as reported in the reply, a separate string from the one sent. Comparing the two
        ''' needs both parsed, since "10" and "10.00" differ as strings.
        ''' </summary>
        Private amountField As String
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deposit request: identifying fields, the amount, timeStamp and comment.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class DepositAccount

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        ''' <summary>
        ''' Deposit amount as text. Values like "-5" or "abc" pass through unchanged, since nothing
        ''' here checks sign or numeric form.
        ''' </summary>
        Private amountField As String
        Private timeStampField As String
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a rename. Its name properties are newFirstName, newMiddleName and newLastName,
    ''' while UpdateAccountName sends firstName, middleName and lastName. Code copying between the
    ''' two must map each pair by hand, because matching by property name finds none of the three.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class UpdateAccountNameResult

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
        ''' XmlSerializer skips unknown elements by default, so a reply whose XML says firstName
        ''' instead of newFirstName leaves these fields Nothing without raising an error.
        ''' </summary>
        Private newFirstNameField As String
        Private newMiddleNameField As String
        Private newLastNameField As String
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property newFirstName() As String
            Get
                Return Me.newFirstNameField
            End Get
            Set(value As String)
                Me.newFirstNameField = value
            End Set
        End Property

        Public Property newMiddleName() As String
            Get
                Return Me.newMiddleNameField
            End Get
            Set(value As String)
                Me.newMiddleNameField = value
            End Set
        End Property

        Public Property newLastName() As String
            Get
                Return Me.newLastNameField
            End Get
            Set(value As String)
                Me.newLastNameField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rename request: identifying fields, the three name parts to apply, timeStamp and comment.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class UpdateAccountName

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        ''' <summary>
        ''' Each name part is set separately, and the class does not require all three. A request
        ''' may carry only a lastName if the caller sets just that.
        ''' </summary>
        Private firstNameField As String
        Private middleNameField As String
        Private lastNameField As String
        Private timeStampField As String
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property middleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set(value As String)
                Me.middleNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to a refund. It carries amount although RefundAccount has no amount field, so in this
    ''' pair the amount appears only on the reply side.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class RefundAccountResult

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
        ''' Amount reported by the refund reply, kept as text with no parsing.
        ''' </summary>
        Private amountField As String
        Private timeStampField As String

        Public Property replyCode() As String
            Get
                Return Me.replyCodeField
            End Get
            Set(value As String)
                Me.replyCodeField = value
            End Set
        End Property

        Public Property replyText() As String
            Get
                Return Me.replyTextField
            End Get
            Set(value As String)
                Me.replyTextField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Refund request made of the identifying fields, timeStamp and comment. With no amount, it
    ''' names the account but no sum.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2102.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://www.pcstelcom.com/kioskmanager/xsd")>
    Public Class RefundAccount

        Private userField As String
        Private passwordField As String
        Private requestIDField As String
        Private systemIdField As String
        Private sourceIdField As String
        Private accountIdField As String
        Private inmateIdField As String
        Private inmateSystemIdField As String
        Private accountTypeField As AccountType
        Private timeStampField As String
        ''' <summary>
        ''' comment is the only free-form field a refund request has.
        ''' </summary>
        Private commentField As String

        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set(value As String)
                Me.userField = value
            End Set
        End Property

        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set(value As String)
                Me.passwordField = value
            End Set
        End Property

        Public Property requestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set(value As String)
                Me.requestIDField = value
            End Set
        End Property

        Public Property systemId() As String
            Get
                Return Me.systemIdField
            End Get
            Set(value As String)
                Me.systemIdField = value
            End Set
        End Property

        Public Property sourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set(value As String)
                Me.sourceIdField = value
            End Set
        End Property

        Public Property accountId() As String
            Get
                Return Me.accountIdField
            End Get
            Set(value As String)
                Me.accountIdField = value
            End Set
        End Property

        Public Property inmateId() As String
            Get
                Return Me.inmateIdField
            End Get
            Set(value As String)
                Me.inmateIdField = value
            End Set
        End Property

        Public Property inmateSystemId() As String
            Get
                Return Me.inmateSystemIdField
            End Get
            Set(value As String)
                Me.inmateSystemIdField = value
            End Set
        End Property

        Public Property accountType() As AccountType
            Get
                Return Me.accountTypeField
            End Get
            Set(value As AccountType)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property timeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set(value As String)
                Me.timeStampField = value
            End Set
        End Property

        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set(value As String)
                Me.commentField = value
            End Set
        End Property
    End Class

End Namespace
