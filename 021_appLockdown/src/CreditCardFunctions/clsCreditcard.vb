' Holds four XmlSerializer data classes whose elements belong to the SecureService data-contract
' namespace. wsATMTransaction is a wide transaction record. CCTransaction is a narrower
' transaction record. CCAuthorizeEncryptedResponse carries one authorization result, and
' AuthorizeCreditCardsResponse wraps an array of CCAuthorizeResponse items plus batch-level status
' codes. No class contains logic: each property reads or writes one private field, so values pass
' unchanged from caller assignments into the XML and back. Each value-typed member is paired with
' an XmlIgnore'd ...Specified flag that decides whether its element is written, and the property
' names and declaration order fix the element names and order on the wire.
Imports appLockdown.CreditCardFunctions
Imports System.Xml
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports appLockdown.clDatabase.csmCore
Imports appLockdown.clDatabase.modDB


Namespace CreditCardFunctions
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class wsATMTransaction

    ''' <summary>
    ''' Fields follow the same ordinal alphabetical order as the properties below. Each value-typed
    ''' field (Date, Integer, Boolean, enum) is followed by a Boolean companion, because such a type
    ''' cannot itself express "not supplied" to XmlSerializer. The companion starts False, so a
    ''' freshly built object writes none of these value elements.
    ''' </summary>
    Private aCHBatchDateField As Date
    Private aCHBatchDateFieldSpecified As Boolean
    Private aTMCodeField As String
    Private aTMDatePostedField As Date
    Private aTMDatePostedFieldSpecified As Boolean
    Private aTMReceiptNumberField As String
    Private ageField As String
    Private authTypeField As Integer
    Private authTypeFieldSpecified As Boolean
    Private authTypeEnumField As ATMTransactionAuthTypes
    Private authTypeEnumFieldSpecified As Boolean
    Private auth_CodeField As String
    Private auth_ResponseField As String
    Private bINField As String
    Private batchMethodField As ATMTransactionBatchMethods
    Private batchMethodFieldSpecified As Boolean
    Private cCAVSAddressField As String
    Private cCAVSResponseField As String
    Private cCAVSZIPField As String
    Private cCAuthorizationField As String
    Private cCErrorCodeField As String
    Private cCErrorMessageField As String
    Private cCExpirationField As String
    ''' <summary>
    ''' Raw bytes kept beside the string CCExpiration. The two fields are independent, and nothing
    ''' here converts one into the other.
    ''' </summary>
    Private cCExpirationBytesField As Byte()
    Private cCLocationField As String
    Private cCNumberField As String
    Private cCResponseField As Integer
    Private cCResponseFieldSpecified As Boolean
    Private cCSettleTransactionIDField As String
    Private cCTransactionIDField As String
    Private cVV_ResponseField As String
    Private cardTypeField As String
    Private customerIDField As Integer
    Private customerIDFieldSpecified As Boolean
    Private depositCommentField As String
    Private depositorField As String
    ''' <summary>
    ''' Unlike the plain Date fields, this nullable Date can hold Nothing and also has a Specified
    ''' companion. "Absent" can therefore be expressed either by leaving the flag False or by
    ''' storing Nothing.
    ''' </summary>
    Private depositorDOBField As Date?
    Private depositorDOBFieldSpecified As Boolean
    Private depositorGUIDField As String
    Private depositorIPField As String
    Private depositorPhoneField As String
    Private eCIField As String
    Private effectingUSerField As String
    ''' <summary>
    ''' Amount fields in this class are Integer, while CCTransaction declares Amount and FeeAmount
    ''' as Long. Moving a Long such as 3000000000 into one of these fields is a narrowing conversion
    ''' that raises OverflowException, because it exceeds Integer.MaxValue (2147483647).
    ''' </summary>
    Private feeAmountField As Integer
    Private feeAmountFieldSpecified As Boolean
    Private firstNameField As String
    Private giftCardAmountField As Integer
    Private giftCardAmountFieldSpecified As Boolean
    Private holdAmountField As Integer
    Private holdAmountFieldSpecified As Boolean
    Private holdDateField As Date
    Private holdDateFieldSpecified As Boolean
    Private inamteIDField As String
    Private inmateInternalIDField As Integer
    Private inmateInternalIDFieldSpecified As Boolean
    Private isACHField As Boolean
    Private isACHFieldSpecified As Boolean
    Private isFraudField As Boolean
    Private isFraudFieldSpecified As Boolean
    Private isSyncedField As Boolean
    Private isSyncedFieldSpecified As Boolean
    Private isVoidedField As Boolean
    Private isVoidedFieldSpecified As Boolean
    Private last4Field As String
    Private lastNameField As String
    Private middleNameField As String
    Private originalTransactionIDField As Integer
    Private originalTransactionIDFieldSpecified As Boolean
    ''' <summary>
    ''' Nullable Integer with its own Specified flag, so Nothing and "not written" are separate
    ''' states the caller can set independently.
    ''' </summary>
    Private paymentMethodIDField As Integer?
    Private paymentMethodIDFieldSpecified As Boolean
    Private paymentTicketField As String
    Private recipientGUIDField As String
    ''' <summary>
    ''' SSN and SSNEncrypted are separate strings. This class never derives one from the other, so
    ''' whichever the caller fills is exactly what is serialized.
    ''' </summary>
    Private sSNField As String
    Private sSNEncryptedField As String
    Private serverDatePostedField As Date
    Private serverDatePostedFieldSpecified As Boolean
    Private sourceTypeField As ATMTransactionSourceTypes
    Private sourceTypeFieldSpecified As Boolean
    Private surNameField As String
    Private taxAmountField As Integer
    Private taxAmountFieldSpecified As Boolean
    Private totalAmountField As Integer
    Private totalAmountFieldSpecified As Boolean
    Private transReferenceField As String
    ''' <summary>
    ''' Nullable like PaymentMethodID. It follows the same two-state rule: the flag decides
    ''' presence, and Nothing decides whether a present element is nil.
    ''' </summary>
    Private transactionBatchIDField As Integer?
    Private transactionBatchIDFieldSpecified As Boolean
    Private transactionGUIDField As String
    Private transactionIDField As Integer
    Private transactionIDFieldSpecified As Boolean
    Private transactionTypeField As Integer
    Private transactionTypeFieldSpecified As Boolean
    Private userAgentField As String

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create instances while reading
    ''' XML. It leaves strings and arrays Nothing, numbers 0, Booleans False, Dates at Date.MinValue
    ''' and every Specified flag False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Date members are written as xs:dateTime text. An untouched ACHBatchDate holds Date.MinValue
    ''' (0001-01-01) but is never written unless ACHBatchDateSpecified is also set True. Setting the
    ''' flag without a date would send that minimum date.
    ''' </summary>
    Public Property ACHBatchDate() As Date
        Get
            ' The getter hands back the stored value directly, with no conversion or validation.
            ' That holds for every property in this document.
            Return Me.aCHBatchDateField
        End Get
        Set
            Me.aCHBatchDateField = Value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer convention: before writing ACHBatchDate it reads this flag, and after reading
    ''' XML that contains the element it sets the flag True. XmlIgnore keeps the flag itself from
    ''' becoming an element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ACHBatchDateSpecified() As Boolean
        Get
            Return Me.aCHBatchDateFieldSpecified
        End Get
        Set
            Me.aCHBatchDateFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' IsNullable:=True makes a Nothing string serialize as an element marked xsi:nil="true" rather
    ''' than being left out. The receiver therefore sees an explicit null for ATMCode instead of a
    ''' missing member.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ATMCode() As String
        Get
            Return Me.aTMCodeField
        End Get
        Set
            Me.aTMCodeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Same flag rule as ACHBatchDate: the posted date only travels when ATMDatePostedSpecified is
    ''' True.
    ''' </summary>
    Public Property ATMDatePosted() As Date
        Get
            Return Me.aTMDatePostedField
        End Get
        Set
            Me.aTMDatePostedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ATMDatePostedSpecified() As Boolean
        Get
            Return Me.aTMDatePostedFieldSpecified
        End Get
        Set
            Me.aTMDatePostedFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ATMReceiptNumber() As String
        Get
            Return Me.aTMReceiptNumberField
        End Get
        Set
            Me.aTMReceiptNumberField = Value
        End Set
    End Property

    ''' <summary>
    ''' Age is kept as text, not a number, so no range check or conversion happens here. The
    ''' receiver gets whatever string the caller stored.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Age() As String
        Get
            Return Me.ageField
        End Get
        Set
            Me.ageField = Value
        End Set
    End Property

    ''' <summary>
    ''' AuthType is a plain Integer while AuthTypeEnum holds an ATMTransactionAuthTypes value. They
    ''' are separate elements with separate flags, and nothing here keeps them in agreement, so
    ''' setting one leaves the other untouched.
    ''' </summary>
    Public Property AuthType() As Integer
        Get
            Return Me.authTypeField
        End Get
        Set
            Me.authTypeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AuthTypeSpecified() As Boolean
        Get
            Return Me.authTypeFieldSpecified
        End Get
        Set
            Me.authTypeFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes an enum as the member's name text, not its number. Storing a numeric
    ''' value that matches no named member makes serialization fail with an exception.
    ''' </summary>
    Public Property AuthTypeEnum() As ATMTransactionAuthTypes
        Get
            Return Me.authTypeEnumField
        End Get
        Set
            Me.authTypeEnumField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AuthTypeEnumSpecified() As Boolean
        Get
            Return Me.authTypeEnumFieldSpecified
        End Get
        Set
            Me.authTypeEnumFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' With no ElementName given, the property name including its underscore becomes the element
    ''' name. Renaming Auth_Code, Auth_Response or CVV_Response therefore changes the XML the
    ''' receiver must match.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Auth_Code() As String
        Get
            Return Me.auth_CodeField
        End Get
        Set
            Me.auth_CodeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Auth_Response() As String
        Get
            Return Me.auth_ResponseField
        End Get
        Set
            Me.auth_ResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property BIN() As String
        Get
            Return Me.bINField
        End Get
        Set
            Me.bINField = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum member with its own flag. If BatchMethodSpecified is left False, no BatchMethod element
    ''' is sent, even when the field holds a nonzero value.
    ''' </summary>
    Public Property BatchMethod() As ATMTransactionBatchMethods
        Get
            Return Me.batchMethodField
        End Get
        Set
            Me.batchMethodField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BatchMethodSpecified() As Boolean
        Get
            Return Me.batchMethodFieldSpecified
        End Get
        Set
            Me.batchMethodFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' The three CCAVS strings are independent nullable elements. Each Nothing value goes out as
    ''' its own nil element, not as one combined omission.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCAVSAddress() As String
        Get
            Return Me.cCAVSAddressField
        End Get
        Set
            Me.cCAVSAddressField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCAVSResponse() As String
        Get
            Return Me.cCAVSResponseField
        End Get
        Set
            Me.cCAVSResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCAVSZIP() As String
        Get
            Return Me.cCAVSZIPField
        End Get
        Set
            Me.cCAVSZIPField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCAuthorization() As String
        Get
            Return Me.cCAuthorizationField
        End Get
        Set
            Me.cCAuthorizationField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCErrorCode() As String
        Get
            Return Me.cCErrorCodeField
        End Get
        Set
            Me.cCErrorCodeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCErrorMessage() As String
        Get
            Return Me.cCErrorMessageField
        End Get
        Set
            Me.cCErrorMessageField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCExpiration() As String
        Get
            Return Me.cCExpirationField
        End Get
        Set
            Me.cCExpirationField = Value
        End Set
    End Property

    ''' <summary>
    ''' DataType base64Binary writes the byte array as base64 text; for example, the bytes 1, 2, 3
    ''' become "AQID". A Nothing array becomes a nil element because of IsNullable.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True)> _
    Public Property CCExpirationBytes() As Byte()
        Get
            ' Arrays are reference types, so the getter returns the same array object this
            ' instance holds. Changing its bytes changes what this object will serialize.
            Return Me.cCExpirationBytesField
        End Get
        Set
            Me.cCExpirationBytesField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCLocation() As String
        Get
            Return Me.cCLocationField
        End Get
        Set
            Me.cCLocationField = Value
        End Set
    End Property

    ''' <summary>
    ''' Last4 is a separate field and is not computed from CCNumber here. A caller who sets one must
    ''' set the other if both are to be sent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCNumber() As String
        Get
            Return Me.cCNumberField
        End Get
        Set
            Me.cCNumberField = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer here, whereas CCAuthorizeEncryptedResponse types its CCResponse as
    ''' EnumsCCResponseCodes. Copying between the two needs an explicit cast, and the enum side only
    ''' serializes values that have a named member.
    ''' </summary>
    Public Property CCResponse() As Integer
        Get
            Return Me.cCResponseField
        End Get
        Set
            Me.cCResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CCResponseSpecified() As Boolean
        Get
            Return Me.cCResponseFieldSpecified
        End Get
        Set
            Me.cCResponseFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCSettleTransactionID() As String
        Get
            Return Me.cCSettleTransactionIDField
        End Get
        Set
            Me.cCSettleTransactionIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCTransactionID() As String
        Get
            Return Me.cCTransactionIDField
        End Get
        Set
            Me.cCTransactionIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Another underscored name that passes into the XML unchanged. The element is CVV_Response
    ''' exactly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CVV_Response() As String
        Get
            Return Me.cVV_ResponseField
        End Get
        Set
            Me.cVV_ResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CardType() As String
        Get
            Return Me.cardTypeField
        End Get
        Set
            Me.cardTypeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Like every Integer member, 0 cannot be told apart from "never set" unless
    ''' CustomerIDSpecified is consulted.
    ''' </summary>
    Public Property CustomerID() As Integer
        Get
            Return Me.customerIDField
        End Get
        Set
            Me.customerIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CustomerIDSpecified() As Boolean
        Get
            Return Me.customerIDFieldSpecified
        End Get
        Set
            Me.customerIDFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DepositComment() As String
        Get
            Return Me.depositCommentField
        End Get
        Set
            Me.depositCommentField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Depositor() As String
        Get
            Return Me.depositorField
        End Get
        Set
            Me.depositorField = Value
        End Set
    End Property

    ''' <summary>
    ''' Combines IsNullable with a Specified flag. With DepositorDOBSpecified False, the element is
    ''' omitted. With it True and the value Nothing, a nil element is written. Otherwise the date
    ''' itself is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DepositorDOB() As Date?
        Get
            Return Me.depositorDOBField
        End Get
        Set
            Me.depositorDOBField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DepositorDOBSpecified() As Boolean
        Get
            Return Me.depositorDOBFieldSpecified
        End Get
        Set
            Me.depositorDOBFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' This string has no IsNullable attribute, unlike most strings here. A Nothing value is simply
    ''' left out of the XML rather than written as nil, and RecipientGUID and TransactionGUID behave
    ''' the same way.
    ''' </summary>
    Public Property DepositorGUID() As String
        Get
            Return Me.depositorGUIDField
        End Get
        Set
            Me.depositorGUIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as free text; no address parsing or format check is done here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DepositorIP() As String
        Get
            Return Me.depositorIPField
        End Get
        Set
            Me.depositorIPField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DepositorPhone() As String
        Get
            Return Me.depositorPhoneField
        End Get
        Set
            Me.depositorPhoneField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ECI() As String
        Get
            Return Me.eCIField
        End Get
        Set
            Me.eCIField = Value
        End Set
    End Property

    ''' <summary>
    ''' XML names are case-sensitive, so this EffectingUSer element differs from CCTransaction's
    ''' EffectingUser. Renaming either property to match the other changes what the receiver sees.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property EffectingUSer() As String
        Get
            Return Me.effectingUSerField
        End Get
        Set
            Me.effectingUSerField = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: FeeAmount = 250 with FeeAmountSpecified left False produces no FeeAmount element,
    ''' so the receiver falls back to its own default instead of 250.
    ''' </summary>
    Public Property FeeAmount() As Integer
        Get
            Return Me.feeAmountField
        End Get
        Set
            Me.feeAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FeeAmountSpecified() As Boolean
        Get
            Return Me.feeAmountFieldSpecified
        End Get
        Set
            Me.feeAmountFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = Value
        End Set
    End Property

    ''' <summary>
    ''' GiftCardAmount, HoldAmount, TaxAmount and TotalAmount use the same Integer-plus-flag
    ''' pattern. Each one must have its flag set to be sent.
    ''' </summary>
    Public Property GiftCardAmount() As Integer
        Get
            Return Me.giftCardAmountField
        End Get
        Set
            Me.giftCardAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GiftCardAmountSpecified() As Boolean
        Get
            Return Me.giftCardAmountFieldSpecified
        End Get
        Set
            Me.giftCardAmountFieldSpecified = Value
        End Set
    End Property

    Public Property HoldAmount() As Integer
        Get
            Return Me.holdAmountField
        End Get
        Set
            Me.holdAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property HoldAmountSpecified() As Boolean
        Get
            Return Me.holdAmountFieldSpecified
        End Get
        Set
            Me.holdAmountFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' HoldDate and HoldAmount are separate members with separate flags. Setting one does not imply
    ''' or send the other.
    ''' </summary>
    Public Property HoldDate() As Date
        Get
            Return Me.holdDateField
        End Get
        Set
            Me.holdDateField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property HoldDateSpecified() As Boolean
        Get
            Return Me.holdDateFieldSpecified
        End Get
        Set
            Me.holdDateFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' The element name is InamteID exactly as spelled here. A receiver matches on that spelling,
    ''' so altering it would stop the value from being read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property InamteID() As String
        Get
            Return Me.inamteIDField
        End Get
        Set
            Me.inamteIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer member unrelated in code to the string InamteID. Both can be sent, one, or neither,
    ''' each under its own rules.
    ''' </summary>
    Public Property InmateInternalID() As Integer
        Get
            Return Me.inmateInternalIDField
        End Get
        Set
            Me.inmateInternalIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property InmateInternalIDSpecified() As Boolean
        Get
            Return Me.inmateInternalIDFieldSpecified
        End Get
        Set
            Me.inmateInternalIDFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Since Boolean defaults to False, a False IsACH is indistinguishable from "not supplied"
    ''' unless IsACHSpecified is checked. With the flag False nothing is written, even when IsACH is
    ''' True.
    ''' </summary>
    Public Property IsACH() As Boolean
        Get
            Return Me.isACHField
        End Get
        Set
            Me.isACHField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsACHSpecified() As Boolean
        Get
            Return Me.isACHFieldSpecified
        End Get
        Set
            Me.isACHFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' IsFraud, IsSynced and IsVoided follow the same Boolean-plus-flag rule as IsACH.
    ''' </summary>
    Public Property IsFraud() As Boolean
        Get
            Return Me.isFraudField
        End Get
        Set
            Me.isFraudField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsFraudSpecified() As Boolean
        Get
            Return Me.isFraudFieldSpecified
        End Get
        Set
            Me.isFraudFieldSpecified = Value
        End Set
    End Property

    Public Property IsSynced() As Boolean
        Get
            Return Me.isSyncedField
        End Get
        Set
            Me.isSyncedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsSyncedSpecified() As Boolean
        Get
            Return Me.isSyncedFieldSpecified
        End Get
        Set
            Me.isSyncedFieldSpecified = Value
        End Set
    End Property

    Public Property IsVoided() As Boolean
        Get
            Return Me.isVoidedField
        End Get
        Set
            Me.isVoidedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsVoidedSpecified() As Boolean
        Get
            Return Me.isVoidedFieldSpecified
        End Get
        Set
            Me.isVoidedFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Last4() As String
        Get
            Return Me.last4Field
        End Get
        Set
            Me.last4Field = Value
        End Set
    End Property

    ''' <summary>
    ''' LastName and SurName are separate elements with no link in this class. Values copied from
    ''' elsewhere must be placed in whichever one the receiver expects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set
            Me.lastNameField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MiddleName() As String
        Get
            Return Me.middleNameField
        End Get
        Set
            Me.middleNameField = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer reference to another transaction. It defaults to 0 and is only sent when
    ''' OriginalTransactionIDSpecified is True.
    ''' </summary>
    Public Property OriginalTransactionID() As Integer
        Get
            Return Me.originalTransactionIDField
        End Get
        Set
            Me.originalTransactionIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OriginalTransactionIDSpecified() As Boolean
        Get
            Return Me.originalTransactionIDFieldSpecified
        End Get
        Set
            Me.originalTransactionIDFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with IsNullable. When PaymentMethodIDSpecified is True and the value is
    ''' Nothing, a nil element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PaymentMethodID() As Integer?
        Get
            Return Me.paymentMethodIDField
        End Get
        Set
            Me.paymentMethodIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PaymentMethodIDSpecified() As Boolean
        Get
            Return Me.paymentMethodIDFieldSpecified
        End Get
        Set
            Me.paymentMethodIDFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PaymentTicket() As String
        Get
            Return Me.paymentTicketField
        End Get
        Set
            Me.paymentTicketField = Value
        End Set
    End Property

    Public Property RecipientGUID() As String
        Get
            Return Me.recipientGUIDField
        End Get
        Set
            Me.recipientGUIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept and serialized exactly as given, with IsNullable, so Nothing appears as a nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SSN() As String
        Get
            Return Me.sSNField
        End Get
        Set
            Me.sSNField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SSNEncrypted() As String
        Get
            Return Me.sSNEncryptedField
        End Get
        Set
            Me.sSNEncryptedField = Value
        End Set
    End Property

    ''' <summary>
    ''' ServerDatePosted and ATMDatePosted are separate dates with separate flags. Nothing here
    ''' fills one from the other.
    ''' </summary>
    Public Property ServerDatePosted() As Date
        Get
            Return Me.serverDatePostedField
        End Get
        Set
            Me.serverDatePostedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ServerDatePostedSpecified() As Boolean
        Get
            Return Me.serverDatePostedFieldSpecified
        End Get
        Set
            Me.serverDatePostedFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum member with its own flag; the enum-name rule described for AuthTypeEnum applies here
    ''' too.
    ''' </summary>
    Public Property SourceType() As ATMTransactionSourceTypes
        Get
            Return Me.sourceTypeField
        End Get
        Set
            Me.sourceTypeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SourceTypeSpecified() As Boolean
        Get
            Return Me.sourceTypeFieldSpecified
        End Get
        Set
            Me.sourceTypeFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SurName() As String
        Get
            Return Me.surNameField
        End Get
        Set
            Me.surNameField = Value
        End Set
    End Property

    Public Property TaxAmount() As Integer
        Get
            Return Me.taxAmountField
        End Get
        Set
            Me.taxAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TaxAmountSpecified() As Boolean
        Get
            Return Me.taxAmountFieldSpecified
        End Get
        Set
            Me.taxAmountFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' TotalAmount is stored independently of FeeAmount, TaxAmount, HoldAmount and GiftCardAmount.
    ''' The class never sums or checks them, so any arithmetic relation between the amounts is the
    ''' caller's to keep.
    ''' </summary>
    Public Property TotalAmount() As Integer
        Get
            Return Me.totalAmountField
        End Get
        Set
            Me.totalAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalAmountSpecified() As Boolean
        Get
            Return Me.totalAmountFieldSpecified
        End Get
        Set
            Me.totalAmountFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransReference() As String
        Get
            Return Me.transReferenceField
        End Get
        Set
            Me.transReferenceField = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable batch reference. When TransactionBatchIDSpecified is True, a Nothing value goes out
    ''' as nil and a number goes out as its value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionBatchID() As Integer?
        Get
            Return Me.transactionBatchIDField
        End Get
        Set
            Me.transactionBatchIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransactionBatchIDSpecified() As Boolean
        Get
            Return Me.transactionBatchIDFieldSpecified
        End Get
        Set
            Me.transactionBatchIDFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' String identifier separate from the Integer TransactionID. Both are kept and sent
    ''' independently.
    ''' </summary>
    Public Property TransactionGUID() As String
        Get
            Return Me.transactionGUIDField
        End Get
        Set
            Me.transactionGUIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading code should test TransactionIDSpecified before relying on TransactionID, since a
    ''' message without the element leaves it 0.
    ''' </summary>
    Public Property TransactionID() As Integer
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransactionIDSpecified() As Boolean
        Get
            Return Me.transactionIDFieldSpecified
        End Get
        Set
            Me.transactionIDFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer with no enum type, so any number is stored and sent as-is once
    ''' TransactionTypeSpecified is True.
    ''' </summary>
    Public Property TransactionType() As Integer
        Get
            Return Me.transactionTypeField
        End Get
        Set
            Me.transactionTypeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransactionTypeSpecified() As Boolean
        Get
            Return Me.transactionTypeFieldSpecified
        End Get
        Set
            Me.transactionTypeFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Last member in ordinal order, so it is the last element written for this type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property UserAgent() As String
        Get
            Return Me.userAgentField
        End Get
        Set
            Me.userAgentField = Value
        End Set
    End Property

#End Region

End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class CCTransaction

    ''' <summary>
    ''' Same field/flag pairing as wsATMTransaction, but Amount, FeeAmount and GCNumber are Long
    ''' here while HoldAmount stays Integer. Code that maps between the classes must convert the
    ''' types explicitly.
    ''' </summary>
    Private aTMCodeField As String
    Private amountField As Long
    Private amountFieldSpecified As Boolean
    Private authTypeField As ATMTransactionAuthTypes
    Private authTypeFieldSpecified As Boolean
    Private cCResponseField As Integer
    Private cCResponseFieldSpecified As Boolean
    Private clientDatePostedField As Date
    Private clientDatePostedFieldSpecified As Boolean
    Private customerCodeField As String
    Private depositorGUIDField As String
    Private depositorIPField As String
    Private effectingUserField As String
    Private feeAmountField As Long
    Private feeAmountFieldSpecified As Boolean
    Private gCNumberField As Long
    Private gCNumberFieldSpecified As Boolean
    Private holdAmountField As Integer
    Private holdAmountFieldSpecified As Boolean
    Private isAchField As Boolean
    Private isAchFieldSpecified As Boolean
    Private last4CCField As String
    Private residentGUIDField As String
    Private sSNField As String
    Private serverDatePostedField As Date
    Private serverDatePostedFieldSpecified As Boolean
    Private sourceTypeField As ATMTransactionSourceTypes
    Private sourceTypeFieldSpecified As Boolean
    Private transactionGUIDField As String
    Private userAgentField As String

    ''' <summary>
    ''' Parameterless constructor for XmlSerializer. All flags start False, so only members whose
    ''' flags the caller sets are written.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ATMCode() As String
        Get
            Return Me.aTMCodeField
        End Get
        Set
            Me.aTMCodeField = Value
        End Set
    End Property

    ''' <summary>
    ''' Long amount. Example: Amount = 1500 with AmountSpecified True writes the element, while
    ''' leaving the flag False sends no Amount at all.
    ''' </summary>
    Public Property Amount() As Long
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AmountSpecified() As Boolean
        Get
            Return Me.amountFieldSpecified
        End Get
        Set
            Me.amountFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Here AuthType is typed as ATMTransactionAuthTypes, whereas wsATMTransaction.AuthType is an
    ''' Integer. Copying from there needs a cast, and only values with a named enum member
    ''' serialize.
    ''' </summary>
    Public Property AuthType() As ATMTransactionAuthTypes
        Get
            Return Me.authTypeField
        End Get
        Set
            Me.authTypeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AuthTypeSpecified() As Boolean
        Get
            Return Me.authTypeFieldSpecified
        End Get
        Set
            Me.authTypeFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer, as in wsATMTransaction. It differs from the enum-typed CCResponse in
    ''' CCAuthorizeEncryptedResponse.
    ''' </summary>
    Public Property CCResponse() As Integer
        Get
            Return Me.cCResponseField
        End Get
        Set
            Me.cCResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CCResponseSpecified() As Boolean
        Get
            Return Me.cCResponseFieldSpecified
        End Get
        Set
            Me.cCResponseFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' ClientDatePosted and ServerDatePosted are separate dates with separate flags. Both default
    ''' to Date.MinValue and are sent only when their flag is True.
    ''' </summary>
    Public Property ClientDatePosted() As Date
        Get
            Return Me.clientDatePostedField
        End Get
        Set
            Me.clientDatePostedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClientDatePostedSpecified() As Boolean
        Get
            Return Me.clientDatePostedFieldSpecified
        End Get
        Set
            Me.clientDatePostedFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable string: Nothing goes out as a nil CustomerCode element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CustomerCode() As String
        Get
            Return Me.customerCodeField
        End Get
        Set
            Me.customerCodeField = Value
        End Set
    End Property

    ''' <summary>
    ''' No IsNullable attribute, so a Nothing DepositorGUID is omitted entirely, the same as
    ''' ResidentGUID and TransactionGUID below.
    ''' </summary>
    Public Property DepositorGUID() As String
        Get
            Return Me.depositorGUIDField
        End Get
        Set
            Me.depositorGUIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DepositorIP() As String
        Get
            Return Me.depositorIPField
        End Get
        Set
            Me.depositorIPField = Value
        End Set
    End Property

    ''' <summary>
    ''' Element name EffectingUser, differing in case from wsATMTransaction's EffectingUSer. XML
    ''' treats them as different names.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property EffectingUser() As String
        Get
            Return Me.effectingUserField
        End Get
        Set
            Me.effectingUserField = Value
        End Set
    End Property

    Public Property FeeAmount() As Long
        Get
            Return Me.feeAmountField
        End Get
        Set
            Me.feeAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FeeAmountSpecified() As Boolean
        Get
            Return Me.feeAmountFieldSpecified
        End Get
        Set
            Me.feeAmountFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Long here, but Integer in CCAuthorizeEncryptedResponse. Copying a value above 2147483647
    ''' into that class raises OverflowException at the narrowing conversion.
    ''' </summary>
    Public Property GCNumber() As Long
        Get
            Return Me.gCNumberField
        End Get
        Set
            Me.gCNumberField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GCNumberSpecified() As Boolean
        Get
            Return Me.gCNumberFieldSpecified
        End Get
        Set
            Me.gCNumberFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' The only amount-like member in this class kept as Integer rather than Long. Mixing it with
    ''' the Long amounts in arithmetic widens the result to Long.
    ''' </summary>
    Public Property HoldAmount() As Integer
        Get
            Return Me.holdAmountField
        End Get
        Set
            Me.holdAmountField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property HoldAmountSpecified() As Boolean
        Get
            Return Me.holdAmountFieldSpecified
        End Get
        Set
            Me.holdAmountFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Element name IsAch, not IsACH as in wsATMTransaction. Because the casing differs, the two
    ''' XML names do not match.
    ''' </summary>
    Public Property IsAch() As Boolean
        Get
            Return Me.isAchField
        End Get
        Set
            Me.isAchField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsAchSpecified() As Boolean
        Get
            Return Me.isAchFieldSpecified
        End Get
        Set
            Me.isAchFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Named Last4CC here, Last4 in wsATMTransaction and Last4CC again in
    ''' CCAuthorizeEncryptedResponse. Each class's element uses its own property name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Last4CC() As String
        Get
            Return Me.last4CCField
        End Get
        Set
            Me.last4CCField = Value
        End Set
    End Property

    ''' <summary>
    ''' No IsNullable attribute, so Nothing means the element is left out rather than sent as nil.
    ''' </summary>
    Public Property ResidentGUID() As String
        Get
            Return Me.residentGUIDField
        End Get
        Set
            Me.residentGUIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and serialized unchanged, with a nil element for Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SSN() As String
        Get
            Return Me.sSNField
        End Get
        Set
            Me.sSNField = Value
        End Set
    End Property

    Public Property ServerDatePosted() As Date
        Get
            Return Me.serverDatePostedField
        End Get
        Set
            Me.serverDatePostedField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ServerDatePostedSpecified() As Boolean
        Get
            Return Me.serverDatePostedFieldSpecified
        End Get
        Set
            Me.serverDatePostedFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum member sent only when SourceTypeSpecified is True, under the same enum-name rule as
    ''' elsewhere.
    ''' </summary>
    Public Property SourceType() As ATMTransactionSourceTypes
        Get
            Return Me.sourceTypeField
        End Get
        Set
            Me.sourceTypeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SourceTypeSpecified() As Boolean
        Get
            Return Me.sourceTypeFieldSpecified
        End Get
        Set
            Me.sourceTypeFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Omitted from the XML when Nothing, because no IsNullable attribute is present.
    ''' </summary>
    Public Property TransactionGUID() As String
        Get
            Return Me.transactionGUIDField
        End Get
        Set
            Me.transactionGUIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Last element in this type's ordinal order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property UserAgent() As String
        Get
            Return Me.userAgentField
        End Get
        Set
            Me.userAgentField = Value
        End Set
    End Property

End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class CCAuthorizeEncryptedResponse

    ''' <summary>
    ''' Response fields follow the same pattern as the other classes. Strings use IsNullable, and
    ''' value-typed members carry Specified flags that the serializer sets when the element is
    ''' present in the reply.
    ''' </summary>
    Private cCAuthorizationField As String
    Private cCResponseField As EnumsCCResponseCodes
    Private cCResponseFieldSpecified As Boolean
    Private cCTransactionIDField As String
    Private firstNameField As String
    Private gCNumberField As Integer
    Private gCNumberFieldSpecified As Boolean
    Private last4CCField As String
    Private lastnameField As String
    Private messageField As String
    Private responseReasonCodeField As String
    Private transactionIDField As Integer
    Private transactionIDFieldSpecified As Boolean

    ''' <summary>
    ''' Parameterless constructor used by XmlSerializer when reading a reply. Members missing from
    ''' the reply keep these defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCAuthorization() As String
        Get
            Return Me.cCAuthorizationField
        End Get
        Set
            Me.cCAuthorizationField = Value
        End Set
    End Property

    ''' <summary>
    ''' When reading, element text that matches no EnumsCCResponseCodes member makes deserialization
    ''' throw. When the element is absent, CCResponseSpecified stays False and CCResponse holds the
    ''' enum's zero value.
    ''' </summary>
    Public Property CCResponse() As EnumsCCResponseCodes
        Get
            Return Me.cCResponseField
        End Get
        Set
            Me.cCResponseField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CCResponseSpecified() As Boolean
        Get
            Return Me.cCResponseFieldSpecified
        End Get
        Set
            Me.cCResponseFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable string: a nil element in the reply reads back as Nothing, so callers must handle
    ''' Nothing before using it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CCTransactionID() As String
        Get
            Return Me.cCTransactionIDField
        End Get
        Set
            Me.cCTransactionIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer here, unlike the Long GCNumber in CCTransaction. A reply number beyond Integer range
    ''' cannot be read into this field.
    ''' </summary>
    Public Property GCNumber() As Integer
        Get
            Return Me.gCNumberField
        End Get
        Set
            Me.gCNumberField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GCNumberSpecified() As Boolean
        Get
            Return Me.gCNumberFieldSpecified
        End Get
        Set
            Me.gCNumberFieldSpecified = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Last4CC() As String
        Get
            Return Me.last4CCField
        End Get
        Set
            Me.last4CCField = Value
        End Set
    End Property

    ''' <summary>
    ''' Element name Lastname, with a lowercase n, which differs from LastName in wsATMTransaction.
    ''' Each class only reads its own spelling.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Lastname() As String
        Get
            Return Me.lastnameField
        End Get
        Set
            Me.lastnameField = Value
        End Set
    End Property

    ''' <summary>
    ''' Free-text message from the reply. It is Nothing when the element is nil, and also Nothing
    ''' when the element is absent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Message() As String
        Get
            Return Me.messageField
        End Get
        Set
            Me.messageField = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so no numeric parsing happens here. Comparisons should be done as text.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ResponseReasonCode() As String
        Get
            Return Me.responseReasonCodeField
        End Get
        Set
            Me.responseReasonCodeField = Value
        End Set
    End Property

    ''' <summary>
    ''' A reply without this element leaves TransactionID at 0, identical to an explicit 0.
    ''' TransactionIDSpecified is the only way to tell the two apart.
    ''' </summary>
    Public Property TransactionID() As Integer
        Get
            Return Me.transactionIDField
        End Get
        Set
            Me.transactionIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransactionIDSpecified() As Boolean
        Get
            Return Me.transactionIDFieldSpecified
        End Get
        Set
            Me.transactionIDFieldSpecified = Value
        End Set
    End Property

End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> _
Partial Public Class AuthorizeCreditCardsResponse

    ''' <summary>
    ''' Batch-level result: an array of per-item CCAuthorizeResponse results plus two enum status
    ''' members, each with its own Specified flag.
    ''' </summary>
    Private authorizeResponsesField As CCAuthorizeResponse()
    Private batchStatusField As TransactionBatchBatchStatuses
    Private batchStatusFieldSpecified As Boolean
    Private responseCodeField As AuthorizeCreditCardsResponseResponseCodes
    Private responseCodeFieldSpecified As Boolean

    ''' <summary>
    ''' Parameterless constructor for XmlSerializer. The array starts Nothing and both flags False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Serialized as an AuthorizeResponses wrapper with one child element per array item. With
    ''' IsNullable, a Nothing array is written as a nil wrapper while an empty array gives an empty
    ''' wrapper, so readers must handle both Nothing and zero length.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
    Public Property AuthorizeResponses() As CCAuthorizeResponse()
        Get
            ' Returns the stored array reference itself, so replacing an element through the
            ' returned array changes this object's contents.
            Return Me.authorizeResponsesField
        End Get
        Set
            Me.authorizeResponsesField = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum member read from the reply. When the element is absent, BatchStatusSpecified stays
    ''' False and the field holds the enum's zero value.
    ''' </summary>
    Public Property BatchStatus() As TransactionBatchBatchStatuses
        Get
            Return Me.batchStatusField
        End Get
        Set
            Me.batchStatusField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BatchStatusSpecified() As Boolean
        Get
            Return Me.batchStatusFieldSpecified
        End Get
        Set
            Me.batchStatusFieldSpecified = Value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as BatchStatus: check ResponseCodeSpecified before treating ResponseCode as a
    ''' value the reply actually carried.
    ''' </summary>
    Public Property ResponseCode() As AuthorizeCreditCardsResponseResponseCodes
        Get
            Return Me.responseCodeField
        End Get
        Set
            Me.responseCodeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ResponseCodeSpecified() As Boolean
        Get
            Return Me.responseCodeFieldSpecified
        End Get
        Set
            Me.responseCodeFieldSpecified = Value
        End Set
    End Property

End Class
End Namespace
