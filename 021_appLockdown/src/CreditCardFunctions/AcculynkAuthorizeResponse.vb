' Holds the reply to an authorize call as a plain data object that XmlSerializer fills from XML,
' or writes to XML, in the namespace named by XmlType. Each public property only reads or writes
' its private backing field, so this class does no validation or conversion; the serializer does
' all parsing and type checking. AuthAmount and Status are the only value-type members, and each
' is paired with an XmlIgnore'd Specified flag that records whether its element was present. The
' string members are written as nil elements when they are Nothing. Because the class is Partial,
' other files can add members to it without editing this one.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="Acculynk.AuthorizeResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/libSecureService")> _
Partial Public Class AcculynkAuthorizeResponse

    Private apprCodeField As String

    Private authAmountField As Integer

    Private authAmountFieldSpecified As Boolean

    Private authCodeField As String

    Private authResponseField As String

    Private avsResponseField As String

    Private cvvResponseField As String

    Private errorcodeField As String

    Private errormsgField As String

    Private settle_Tran_IDField As String

    Private statusField As Boolean

    Private statusFieldSpecified As Boolean

    Private transactionIDField As String

    ''' <summary>
    ''' With IsNullable set, a Nothing value is written as an empty element marked xsi:nil instead
    ''' of being left out. On reading, a nil element and a missing element both leave the property
    ''' Nothing, so callers cannot tell the two cases apart.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ApprCode() As String
        Get
            Return Me.apprCodeField
        End Get
        Set(value As String)
            Me.apprCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' This is an Integer, so an element holding a fractional value such as 12.50 cannot be read
    ''' into it, and deserialization fails instead of rounding. An absent element leaves the amount
    ''' at 0.
    ''' </summary>
    Public Property AuthAmount() As Integer
        Get
            Return Me.authAmountField
        End Get
        Set(value As Integer)
            Me.authAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer sets this flag True when the AuthAmount element is read, and it writes
    ''' AuthAmount only while the flag is True. A reply carrying 0 therefore gives AuthAmount 0 with
    ''' this flag True, while a missing element gives 0 with the flag False. Setting AuthAmount in
    ''' code without also setting this flag leaves the amount out of any XML written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AuthAmountSpecified() As Boolean
        Get
            Return Me.authAmountFieldSpecified
        End Get
        Set(value As Boolean)
            Me.authAmountFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AuthCode() As String
        Get
            Return Me.authCodeField
        End Get
        Set(value As String)
            Me.authCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AuthResponse() As String
        Get
            Return Me.authResponseField
        End Get
        Set(value As String)
            Me.authResponseField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AvsResponse() As String
        Get
            Return Me.avsResponseField
        End Get
        Set(value As String)
            Me.avsResponseField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CvvResponse() As String
        Get
            Return Me.cvvResponseField
        End Get
        Set(value As String)
            Me.cvvResponseField = value
        End Set
    End Property

    ''' <summary>
    ''' Element names match property names case-sensitively, so Errorcode and Errormsg must keep
    ''' this exact spelling to bind to the incoming elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Errorcode() As String
        Get
            Return Me.errorcodeField
        End Get
        Set(value As String)
            Me.errorcodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Errormsg() As String
        Get
            Return Me.errormsgField
        End Get
        Set(value As String)
            Me.errormsgField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Settle_Tran_ID() As String
        Get
            Return Me.settle_Tran_IDField
        End Get
        Set(value As String)
            Me.settle_Tran_IDField = value
        End Set
    End Property

    ''' <summary>
    ''' An absent Status element leaves this False, which looks the same as an explicit false;
    ''' StatusSpecified is the only way to tell the two apart.
    ''' </summary>
    Public Property Status() As Boolean
        Get
            Return Me.statusField
        End Get
        Set(value As Boolean)
            Me.statusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StatusSpecified() As Boolean
        Get
            Return Me.statusFieldSpecified
        End Get
        Set(value As Boolean)
            Me.statusFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionID() As String
        Get
            Return Me.transactionIDField
        End Get
        Set(value As String)
            Me.transactionIDField = value
        End Set
    End Property
End Class
End Namespace
