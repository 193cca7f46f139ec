' Holds one 3-D Secure lookup reply as a set of text values that XmlSerializer fills from XML, and
' writes back to it, in the data-contract namespace set on the type. Each public property reads
' and writes one private field with no checks, conversion or defaults, so callers see exactly the
' strings the deserializer set. The Partial class lets other parts add members. The Serializable
' attribute makes the private fields, not the properties, what formatter-style serialization
' stores.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class CentinelLookupResponse

    ''' <summary>
    ''' Reply to a 3-D Secure lookup. It uses the SecureService namespace, not the libSecureService
    ''' one used by the Acculynk replies, and each class must keep the namespace its service uses.
    ''' Every member is a nullable string, so no ...Specified flags are needed because Nothing
    ''' already marks a missing value.
    ''' </summary>
    Private aCSUrlField As String

    ''' <summary>
    ''' Backing fields carry no initializer, so a new instance has Nothing in every field until a
    ''' setter runs. Field-based serializers enabled by the Serializable attribute store them by
    ''' name, so renaming one changes that stored form even though the XML is unaffected.
    ''' </summary>
    Private cAVVField As String

    Private cardEnrolledField As String

    Private cardholderInfoField As String

    Private eCIField As String

    Private errorDescField As String

    Private errorNoField As String

    Private merchantDataField As String

    Private orderIDField As String

    Private pAResStatusField As String

    Private pITypeField As String

    Private payloadField As String

    Private reasonCodeField As String

    Private reasonDescField As String

    Private signatureVerificationField As String

    Private statusReasonField As String

    Private threeDSVersionField As String

    Private transactionIDField As String

    Private transactionTypeField As String

    Private warningField As String

    Private xIDField As String

    ''' <summary>
    ''' A missing or nil element reads as Nothing, and an empty element reads as an empty string.
    ''' Use String.IsNullOrEmpty where both should count as no value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ACSUrl() As String
        Get
            ' Returns the stored reference as it is. Nothing trims it, changes its case or
            ' substitutes a default, so callers must handle Nothing themselves.
            Return Me.aCSUrlField
        End Get
        Set(value As String)
            ' The serializer calls this setter for each element it reads. Any value, including
            ' Nothing, is stored without validation, and a later assignment silently replaces it.
            Me.aCSUrlField = value
        End Set
    End Property

    ''' <summary>
    ''' With IsNullable set, serializing a Nothing value writes the element with xsi:nil="true"
    ''' instead of leaving it out, so output always contains every element of the type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CAVV() As String
        Get
            Return Me.cAVVField
        End Get
        Set(value As String)
            Me.cAVVField = value
        End Set
    End Property

    ''' <summary>
    ''' This value is a string, not a Boolean, so it is never coerced. Default String equality is
    ''' case-sensitive, so a lower-case reply value will not match an upper-case literal.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CardEnrolled() As String
        Get
            Return Me.cardEnrolledField
        End Get
        Set(value As String)
            Me.cardEnrolledField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CardholderInfo() As String
        Get
            Return Me.cardholderInfoField
        End Get
        Set(value As String)
            Me.cardholderInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text like the others, so a value such as "05" keeps its leading zero, which numeric
    ''' parsing would drop.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ECI() As String
        Get
            Return Me.eCIField
        End Get
        Set(value As String)
            Me.eCIField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ErrorDesc() As String
        Get
            Return Me.errorDescField
        End Get
        Set(value As String)
            Me.errorDescField = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so codes compare as strings: "0" and "00" are not equal. No numeric parsing
    ''' happens on read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ErrorNo() As String
        Get
            Return Me.errorNoField
        End Get
        Set(value As String)
            Me.errorNoField = value
        End Set
    End Property

    ''' <summary>
    ''' No ElementName is given, so the XML element name is the property name exactly as spelled.
    ''' Renaming a property changes the element the serializer expects and writes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MerchantData() As String
        Get
            Return Me.merchantDataField
        End Get
        Set(value As String)
            Me.merchantDataField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property OrderID() As String
        Get
            Return Me.orderIDField
        End Get
        Set(value As String)
            Me.orderIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Properties are declared in ordinal alphabetical order, the default order a data-contract
    ''' service uses. Uppercase letters sort before lowercase, so PAResStatus ('A' is 65) comes
    ''' before PIType ('I' is 73), which comes before Payload ('a' is 97). XmlSerializer writes
    ''' elements in declaration order, so a new property should be placed by the same rule.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PAResStatus() As String
        Get
            Return Me.pAResStatusField
        End Get
        Set(value As String)
            Me.pAResStatusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PIType() As String
        Get
            Return Me.pITypeField
        End Get
        Set(value As String)
            Me.pITypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Carried as a single string. Nothing here splits it, decodes it or limits its length.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Payload() As String
        Get
            Return Me.payloadField
        End Get
        Set(value As String)
            Me.payloadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ReasonCode() As String
        Get
            Return Me.reasonCodeField
        End Get
        Set(value As String)
            Me.reasonCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ReasonDesc() As String
        Get
            Return Me.reasonDescField
        End Get
        Set(value As String)
            Me.reasonDescField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SignatureVerification() As String
        Get
            Return Me.signatureVerificationField
        End Get
        Set(value As String)
            Me.signatureVerificationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property StatusReason() As String
        Get
            Return Me.statusReasonField
        End Get
        Set(value As String)
            Me.statusReasonField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text. Comparing versions as strings puts "10.0" before "2.1", so parse them before
    ''' ordering.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ThreeDSVersion() As String
        Get
            Return Me.threeDSVersionField
        End Get
        Set(value As String)
            Me.threeDSVersionField = value
        End Set
    End Property

    ''' <summary>
    ''' The instance is mutable and has no locking, so an instance shared between threads can expose
    ''' a half-updated set of values.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionID() As String
        Get
            Return Me.transactionIDField
        End Get
        Set(value As String)
            Me.transactionIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionType() As String
        Get
            Return Me.transactionTypeField
        End Get
        Set(value As String)
            Me.transactionTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Warning() As String
        Get
            Return Me.warningField
        End Get
        Set(value As String)
            Me.warningField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property XID() As String
        Get
            ' XID is last because 'X' sorts after the 'W' of Warning. A property added after it
            ' must still follow the ordinal order.
            Return Me.xIDField
        End Get
        Set(value As String)
            Me.xIDField = value
        End Set
    End Property
End Class
End Namespace
