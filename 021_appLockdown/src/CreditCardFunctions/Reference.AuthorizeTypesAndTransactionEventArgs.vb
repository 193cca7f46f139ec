' Defines the XML shapes of a card-authorization request and its response, plus the completion
' arguments that a SOAP client's asynchronous calls pass to their completed events. XmlSerializer
' maps each public property of the two data classes to an element in the service's schema
' namespace. A value-typed member that has a paired Specified flag is written only when that flag
' is True, and on reading, the flag reports whether the element arrived. Each event-args class
' keeps the raw results array handed to its Friend constructor. On read, it rethrows any call
' failure or cancellation before casting a slot of that array to the operation's return type.
Imports System
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions

'''<remarks/>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
Partial Public Class CCAuthorizeResponse
	
	''' <summary>
	''' Backing store for CCAuthorization. Because that property is marked IsNullable, a Nothing
	''' value is written as an empty element with xsi:nil="true" instead of being left out.
	''' </summary>
	Private cCAuthorizationField As String
	
	''' <summary>
	''' Response code as an enum. A fresh instance holds the enum's zero value, so this field alone
	''' cannot tell "not sent" from "sent as the first member". Read cCResponseFieldSpecified for
	''' that.
	''' </summary>
	Private cCResponseField As EnumsCCResponseCodes
	
	''' <summary>
	''' XmlSerializer sets this True when it reads a CCResponse element and checks it before writing
	''' one. Code that builds a response by hand must set it True, or the response code is silently
	''' omitted.
	''' </summary>
	Private cCResponseFieldSpecified As Boolean
	
	''' <summary>
	''' Card-side transaction identifier kept as text, so any leading zeros or letters survive the
	''' round trip.
	''' </summary>
	Private cCTransactionIDField As String
	
	''' <summary>
	''' Integer with a default of 0. An absent element and a literal 0 look the same here unless
	''' gCNumberFieldSpecified is consulted.
	''' </summary>
	Private gCNumberField As Integer
	
	''' <summary>
	''' Presence flag for gCNumberField. It follows the same write-only-when-True rule as the other
	''' Specified fields.
	''' </summary>
	Private gCNumberFieldSpecified As Boolean
	
	Private messageField As String
	
	''' <summary>
	''' Reason code kept as a string rather than a number, so values such as "05" keep their leading
	''' zero.
	''' </summary>
	Private responseReasonCodeField As String
	
	''' <summary>
	''' Unlike most strings in this class, TransactionGuid has no IsNullable attribute. A Nothing
	''' value therefore drops the element entirely instead of emitting a nil element.
	''' </summary>
	Private transactionGuidField As String
	
	''' <summary>
	''' Numeric transaction id. It is only meaningful when transactionIDFieldSpecified is True,
	''' because 0 is also the unset default.
	''' </summary>
	Private transactionIDField As Integer
	
	''' <summary>
	''' Presence flag for transactionIDField. It is never serialized itself because its property
	''' carries XmlIgnore.
	''' </summary>
	Private transactionIDFieldSpecified As Boolean
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCAuthorization() As String
		Get
			Return Me.cCAuthorizationField
		End Get
		Set
			' Plain assignment with no trimming or length check, so the string is serialized
			' exactly as stored.
			Me.cCAuthorizationField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property CCResponse() As EnumsCCResponseCodes
		Get
			Return Me.cCResponseField
		End Get
		Set
			' Setting the response code does not raise CCResponseSpecified. The two must be set
			' together for the value to be written.
			Me.cCResponseField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property CCResponseSpecified() As Boolean
		Get
			' The property is excluded from XML by XmlIgnore, but XmlSerializer still finds it by
			' its name pattern (member name plus "Specified") and uses it as the presence switch.
			Return Me.cCResponseFieldSpecified
		End Get
		Set
			Me.cCResponseFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCTransactionID() As String
		Get
			Return Me.cCTransactionIDField
		End Get
		Set
			Me.cCTransactionIDField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property GCNumber() As Integer
		Get
			Return Me.gCNumberField
		End Get
		Set
			' Assigning a number here has no effect on output unless GCNumberSpecified is also set
			' True.
			Me.gCNumberField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property GCNumberSpecified() As Boolean
		Get
			Return Me.gCNumberFieldSpecified
		End Get
		Set
			Me.gCNumberFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property Message() As String
		Get
			' Returns Nothing when the service sent an xsi:nil Message element, and also when no
			' element was present at all.
			Return Me.messageField
		End Get
		Set
			Me.messageField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResponseReasonCode() As String
		Get
			Return Me.responseReasonCodeField
		End Get
		Set
			Me.responseReasonCodeField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property TransactionGuid() As String
		Get
			Return Me.transactionGuidField
		End Get
		Set
			Me.transactionGuidField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property TransactionID() As Integer
		Get
			Return Me.transactionIDField
		End Get
		Set
			' Callers reading a deserialized response should check TransactionIDSpecified before
			' trusting this value.
			Me.transactionIDField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property TransactionIDSpecified() As Boolean
		Get
			Return Me.transactionIDFieldSpecified
		End Get
		Set
			Me.transactionIDFieldSpecified = value
		End Set
	End Property
End Class

'''<remarks/>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
Partial Public Class clCCAuthorizeRequest
	
	''' <summary>
	''' Batch method enum. It is emitted only when batchMethodFieldSpecified is True, so the default
	''' zero member is never sent by accident.
	''' </summary>
	Private batchMethodField As ATMTransactionBatchMethods
	
	''' <summary>
	''' Presence flag for batchMethodField, set by XmlSerializer on read and by the caller before
	''' write.
	''' </summary>
	Private batchMethodFieldSpecified As Boolean
	
	''' <summary>
	''' A plain Date whose default is Date.MinValue (1 January 0001). It is left out of the request
	''' unless birthdayFieldSpecified is True.
	''' </summary>
	Private birthdayField As Date
	
	''' <summary>
	''' Presence flag for birthdayField. A Date cannot be Nothing, so this flag is the only way to
	''' express "no birthday".
	''' </summary>
	Private birthdayFieldSpecified As Boolean
	
	''' <summary>
	''' Held as text and written with xsi:nil when Nothing, because its property is IsNullable.
	''' </summary>
	Private cAVVField As String
	
	''' <summary>
	''' Action keyword for the card operation. The accepted values are not checked in this class, so
	''' an unexpected string reaches the service unchanged.
	''' </summary>
	Private cCActionField As String
	
	Private cCAddressField As String
	
	''' <summary>
	''' Expiry month as a string, so a value such as "03" keeps its leading zero instead of becoming
	''' 3.
	''' </summary>
	Private cCExMonthField As String
	
	''' <summary>
	''' Expiry year as a string. Whether it is two or four digits is up to the caller; "27" and
	''' "2027" are both stored and sent as given.
	''' </summary>
	Private cCExYearField As String
	
	''' <summary>
	''' Card number stored and serialized exactly as assigned. Spaces or dashes in the input reach
	''' the service as-is.
	''' </summary>
	Private cCNumberField As String
	
	Private cCTransactionIDField As String
	
	''' <summary>
	''' Postal code as text, so codes with leading zeros or letters are preserved.
	''' </summary>
	Private cCZIPField As String
	
	Private cVCField As String
	
	''' <summary>
	''' Client-side posting date. Like birthdayField, it defaults to Date.MinValue and is sent only
	''' when clientDatePostedFieldSpecified is True.
	''' </summary>
	Private clientDatePostedField As Date
	
	Private clientDatePostedFieldSpecified As Boolean
	
	Private depositCommentField As String
	
	''' <summary>
	''' A nullable Date that also has an IsNullable attribute and a Specified flag, so it has three
	''' wire states. Flag False omits the element. Flag True with Nothing writes a nil element. Flag
	''' True with a date writes that date.
	''' </summary>
	Private depositorDOBField As System.Nullable(Of Date)
	
	''' <summary>
	''' Controls whether DepositorDOB appears at all. It is independent of whether depositorDOBField
	''' holds a value.
	''' </summary>
	Private depositorDOBFieldSpecified As Boolean
	
	Private depositorFirstNameField As String
	
	''' <summary>
	''' Identifier string with no IsNullable attribute, so Nothing means the element is left out
	''' rather than sent as nil.
	''' </summary>
	Private depositorGuidField As String
	
	Private depositorLastNameField As String
	
	Private depositorMiddleNameField As String
	
	''' <summary>
	''' Single-string depositor name, kept separately from the first, middle, last and suffix parts.
	''' This class does nothing to keep the two forms consistent.
	''' </summary>
	Private depositorNameField As String
	
	Private depositorPhoneField As String
	
	Private depositorSuffixField As String
	
	Private eCIField As String
	
	Private effectingUserField As String
	
	''' <summary>
	''' Fee as a whole Integer. This class applies no scaling or sign check, so the number assigned
	''' is the number sent.
	''' </summary>
	Private feeAmountField As Integer
	
	''' <summary>
	''' The fee is written only when this is True. Leaving it False sends no fee element, which
	''' differs from sending 0.
	''' </summary>
	Private feeAmountFieldSpecified As Boolean
	
	''' <summary>
	''' Gift card amount, with the same whole-Integer and presence-flag rules as feeAmountField.
	''' </summary>
	Private giftCardAmountField As Integer
	
	Private giftCardAmountFieldSpecified As Boolean
	
	''' <summary>
	''' Boolean whose default False would be indistinguishable from an explicit False without
	''' isEmailRenewalFieldSpecified.
	''' </summary>
	Private isEmailRenewalField As Boolean
	
	Private isEmailRenewalFieldSpecified As Boolean
	
	Private jailCodeField As String
	
	''' <summary>
	''' Integer type code of an earlier authorization. It is sent only with
	''' origAuthTypeFieldSpecified True.
	''' </summary>
	Private origAuthTypeField As Integer
	
	Private origAuthTypeFieldSpecified As Boolean
	
	''' <summary>
	''' Nullable Integer with both IsNullable and a Specified flag. For example, flag True with
	''' Nothing produces a nil element, while flag True with 7 produces the number 7.
	''' </summary>
	Private paymentMethodIDField As System.Nullable(Of Integer)
	
	Private paymentMethodIDFieldSpecified As Boolean
	
	''' <summary>
	''' Ticket string without IsNullable. Nothing drops the element.
	''' </summary>
	Private paymentMethodTicketField As String
	
	''' <summary>
	''' Recipient identifier string without IsNullable. Nothing drops the element.
	''' </summary>
	Private recipientGuidField As String
	
	''' <summary>
	''' Age kept as text rather than a number, so no range or format is enforced here.
	''' </summary>
	Private residentAgeField As String
	
	Private residentFirstNameField As String
	
	Private residentIDField As String
	
	''' <summary>
	''' Integer id that travels only when residentInternalIDFieldSpecified is True. 0 is otherwise
	''' just the default.
	''' </summary>
	Private residentInternalIDField As Integer
	
	Private residentInternalIDFieldSpecified As Boolean
	
	Private residentLastNameField As String
	
	Private residentMiddleNameField As String
	
	Private residentSuffixField As String
	
	''' <summary>
	''' Stored as a free-form string with no pattern check in this class.
	''' </summary>
	Private sSNField As String
	
	Private sourceCodeField As String
	
	''' <summary>
	''' Source type enum, paired with sourceTypeFieldSpecified under the same presence rule as
	''' batchMethodField.
	''' </summary>
	Private sourceTypeField As ATMTransactionSourceTypes
	
	Private sourceTypeFieldSpecified As Boolean
	
	''' <summary>
	''' Tax as a whole Integer, sent only when taxAmountFieldSpecified is True.
	''' </summary>
	Private taxAmountField As Integer
	
	Private taxAmountFieldSpecified As Boolean
	
	''' <summary>
	''' Total as a whole Integer. This class does not compute it from the fee, tax or gift card
	''' fields, and does not check it against them.
	''' </summary>
	Private totalAmountField As Integer
	
	Private totalAmountFieldSpecified As Boolean
	
	''' <summary>
	''' Raw text of the first magnetic-stripe track, sent as nil when Nothing.
	''' </summary>
	Private track1DataField As String
	
	''' <summary>
	''' Raw text of the second magnetic-stripe track, sent as nil when Nothing.
	''' </summary>
	Private track2DataField As String
	
	''' <summary>
	''' Transaction identifier string without IsNullable, so Nothing leaves it out. Note that its
	''' casing differs from the response's TransactionGuid.
	''' </summary>
	Private transactionGUIDField As String
	
	''' <summary>
	''' Client user-agent text, passed through unchanged.
	''' </summary>
	Private userAgentStringField As String
	
	''' <summary>
	''' Client address as text. No format is checked here.
	''' </summary>
	Private userIPField As String
	
	'''<remarks/>
	Public Property BatchMethod() As ATMTransactionBatchMethods
		Get
			Return Me.batchMethodField
		End Get
		Set
			' Setting the enum does not turn on BatchMethodSpecified. Callers must set both for
			' the value to be serialized.
			Me.batchMethodField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property BatchMethodSpecified() As Boolean
		Get
			Return Me.batchMethodFieldSpecified
		End Get
		Set
			Me.batchMethodFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property Birthday() As Date
		Get
			Return Me.birthdayField
		End Get
		Set
			' Assigning a birthday without also setting BirthdaySpecified leaves the element out
			' of the request.
			Me.birthdayField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property BirthdaySpecified() As Boolean
		Get
			Return Me.birthdayFieldSpecified
		End Get
		Set
			Me.birthdayFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CAVV() As String
		Get
			Return Me.cAVVField
		End Get
		Set
			Me.cAVVField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCAction() As String
		Get
			Return Me.cCActionField
		End Get
		Set
			Me.cCActionField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCAddress() As String
		Get
			Return Me.cCAddressField
		End Get
		Set
			Me.cCAddressField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCExMonth() As String
		Get
			Return Me.cCExMonthField
		End Get
		Set
			Me.cCExMonthField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCExYear() As String
		Get
			Return Me.cCExYearField
		End Get
		Set
			Me.cCExYearField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCNumber() As String
		Get
			Return Me.cCNumberField
		End Get
		Set
			Me.cCNumberField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCTransactionID() As String
		Get
			Return Me.cCTransactionIDField
		End Get
		Set
			Me.cCTransactionIDField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CCZIP() As String
		Get
			Return Me.cCZIPField
		End Get
		Set
			Me.cCZIPField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property CVC() As String
		Get
			Return Me.cVCField
		End Get
		Set
			Me.cVCField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property ClientDatePosted() As Date
		Get
			Return Me.clientDatePostedField
		End Get
		Set
			Me.clientDatePostedField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property ClientDatePostedSpecified() As Boolean
		Get
			Return Me.clientDatePostedFieldSpecified
		End Get
		Set
			Me.clientDatePostedFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositComment() As String
		Get
			Return Me.depositCommentField
		End Get
		Set
			Me.depositCommentField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorDOB() As System.Nullable(Of Date)
		Get
			Return Me.depositorDOBField
		End Get
		Set
			' Because the field is Nullable(Of Date), assigning Nothing here is valid. Whether the
			' element is then written as nil or omitted depends on DepositorDOBSpecified.
			Me.depositorDOBField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property DepositorDOBSpecified() As Boolean
		Get
			Return Me.depositorDOBFieldSpecified
		End Get
		Set
			Me.depositorDOBFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorFirstName() As String
		Get
			Return Me.depositorFirstNameField
		End Get
		Set
			Me.depositorFirstNameField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property DepositorGuid() As String
		Get
			Return Me.depositorGuidField
		End Get
		Set
			Me.depositorGuidField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorLastName() As String
		Get
			Return Me.depositorLastNameField
		End Get
		Set
			Me.depositorLastNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorMiddleName() As String
		Get
			Return Me.depositorMiddleNameField
		End Get
		Set
			Me.depositorMiddleNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorName() As String
		Get
			Return Me.depositorNameField
		End Get
		Set
			Me.depositorNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorPhone() As String
		Get
			Return Me.depositorPhoneField
		End Get
		Set
			Me.depositorPhoneField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property DepositorSuffix() As String
		Get
			Return Me.depositorSuffixField
		End Get
		Set
			Me.depositorSuffixField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ECI() As String
		Get
			Return Me.eCIField
		End Get
		Set
			Me.eCIField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property EffectingUser() As String
		Get
			Return Me.effectingUserField
		End Get
		Set
			Me.effectingUserField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property FeeAmount() As Integer
		Get
			Return Me.feeAmountField
		End Get
		Set
			' Stores the raw Integer. Negative values are accepted here as-is.
			Me.feeAmountField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FeeAmountSpecified() As Boolean
		Get
			Return Me.feeAmountFieldSpecified
		End Get
		Set
			Me.feeAmountFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property GiftCardAmount() As Integer
		Get
			Return Me.giftCardAmountField
		End Get
		Set
			Me.giftCardAmountField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property GiftCardAmountSpecified() As Boolean
		Get
			Return Me.giftCardAmountFieldSpecified
		End Get
		Set
			Me.giftCardAmountFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property IsEmailRenewal() As Boolean
		Get
			Return Me.isEmailRenewalField
		End Get
		Set
			Me.isEmailRenewalField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property IsEmailRenewalSpecified() As Boolean
		Get
			Return Me.isEmailRenewalFieldSpecified
		End Get
		Set
			Me.isEmailRenewalFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property JailCode() As String
		Get
			Return Me.jailCodeField
		End Get
		Set
			Me.jailCodeField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property OrigAuthType() As Integer
		Get
			Return Me.origAuthTypeField
		End Get
		Set
			Me.origAuthTypeField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property OrigAuthTypeSpecified() As Boolean
		Get
			Return Me.origAuthTypeFieldSpecified
		End Get
		Set
			Me.origAuthTypeFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property PaymentMethodID() As System.Nullable(Of Integer)
		Get
			Return Me.paymentMethodIDField
		End Get
		Set
			' Accepts Nothing. Combined with PaymentMethodIDSpecified, this decides between an
			' omitted element, a nil element and a number.
			Me.paymentMethodIDField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property PaymentMethodIDSpecified() As Boolean
		Get
			Return Me.paymentMethodIDFieldSpecified
		End Get
		Set
			Me.paymentMethodIDFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property PaymentMethodTicket() As String
		Get
			Return Me.paymentMethodTicketField
		End Get
		Set
			Me.paymentMethodTicketField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property RecipientGuid() As String
		Get
			Return Me.recipientGuidField
		End Get
		Set
			Me.recipientGuidField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentAge() As String
		Get
			Return Me.residentAgeField
		End Get
		Set
			Me.residentAgeField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentFirstName() As String
		Get
			Return Me.residentFirstNameField
		End Get
		Set
			Me.residentFirstNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentID() As String
		Get
			Return Me.residentIDField
		End Get
		Set
			Me.residentIDField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property ResidentInternalID() As Integer
		Get
			Return Me.residentInternalIDField
		End Get
		Set
			Me.residentInternalIDField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property ResidentInternalIDSpecified() As Boolean
		Get
			Return Me.residentInternalIDFieldSpecified
		End Get
		Set
			Me.residentInternalIDFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentLastName() As String
		Get
			Return Me.residentLastNameField
		End Get
		Set
			Me.residentLastNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentMiddleName() As String
		Get
			Return Me.residentMiddleNameField
		End Get
		Set
			Me.residentMiddleNameField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property ResidentSuffix() As String
		Get
			Return Me.residentSuffixField
		End Get
		Set
			Me.residentSuffixField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property SSN() As String
		Get
			Return Me.sSNField
		End Get
		Set
			Me.sSNField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property SourceCode() As String
		Get
			Return Me.sourceCodeField
		End Get
		Set
			Me.sourceCodeField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property SourceType() As ATMTransactionSourceTypes
		Get
			Return Me.sourceTypeField
		End Get
		Set
			Me.sourceTypeField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property SourceTypeSpecified() As Boolean
		Get
			Return Me.sourceTypeFieldSpecified
		End Get
		Set
			Me.sourceTypeFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property TaxAmount() As Integer
		Get
			Return Me.taxAmountField
		End Get
		Set
			Me.taxAmountField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property TaxAmountSpecified() As Boolean
		Get
			Return Me.taxAmountFieldSpecified
		End Get
		Set
			Me.taxAmountFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property TotalAmount() As Integer
		Get
			Return Me.totalAmountField
		End Get
		Set
			' Only stores the value. No total is recalculated when fee, tax or gift card amounts
			' change.
			Me.totalAmountField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property TotalAmountSpecified() As Boolean
		Get
			Return Me.totalAmountFieldSpecified
		End Get
		Set
			Me.totalAmountFieldSpecified = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property Track1Data() As String
		Get
			Return Me.track1DataField
		End Get
		Set
			Me.track1DataField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property Track2Data() As String
		Get
			Return Me.track2DataField
		End Get
		Set
			Me.track2DataField = value
		End Set
	End Property
	
	'''<remarks/>
	Public Property TransactionGUID() As String
		Get
			Return Me.transactionGUIDField
		End Get
		Set
			Me.transactionGUIDField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property UserAgentString() As String
		Get
			Return Me.userAgentStringField
		End Get
		Set
			Me.userAgentStringField = value
		End Set
	End Property
	
	'''<remarks/>
	<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
	Public Property UserIP() As String
		Get
			Return Me.userIPField
		End Get
		Set
			Me.userIPField = value
		End Set
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetWeeklyDepositTotalCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Results array supplied by the client proxy. Slot 0 holds the operation's return value once
	''' the call completes without error.
	''' </summary>
	Private results() As Object
	
	''' <summary>
	''' Friend constructor, so only code in the same assembly can create these arguments. The base
	''' class keeps the error, the cancelled flag and the caller's state token.
	''' </summary>
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		' Passing the failure and cancellation details to AsyncCompletedEventArgs is what lets
		' Error, Cancelled and UserState report them, and what lets RaiseExceptionIfNecessary act
		' on them.
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As GetWeeklyDepositTotalResponse
		Get
			' If the call failed, this throws a TargetInvocationException wrapping Error. If the
			' call was cancelled, it throws InvalidOperationException. Either way, the results
			' array is never touched for a failed or cancelled call.
			Me.RaiseExceptionIfNecessary
			' Casts slot 0 to the declared response type. A Nothing result stays Nothing, and an
			' object of another type raises InvalidCastException.
			Return CType(Me.results(0),GetWeeklyDepositTotalResponse)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class AuthorizeCreditCardCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As CCAuthorizeResponse
		Get
			' Any completed-event handler that reads Result without first checking Error or
			' Cancelled must be ready for one of the exceptions thrown here.
			Me.RaiseExceptionIfNecessary
			' Same response type as the single-card variant, because both authorization operations
			' return CCAuthorizeResponse.
			Return CType(Me.results(0),CCAuthorizeResponse)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class AuthorizeCreditCard2CompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		' Keeps a reference to the array as passed, without copying its contents.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As CCAuthorizeResponse
		Get
			' Guards the cast below so that a failed call never surfaces as a misleading
			' InvalidCastException.
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),CCAuthorizeResponse)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class AuthorizeCreditCardsCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		' Stores the proxy's results so the Result property can read them after completion.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As AuthorizeCreditCardsResponse
		Get
			Me.RaiseExceptionIfNecessary
			' Slot 0 carries the whole multi-card response object.
			Return CType(Me.results(0),AuthorizeCreditCardsResponse)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class AuthorizeCreditCardEncryptedCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As CCAuthorizeEncryptedResponse
		Get
			Me.RaiseExceptionIfNecessary
			' Returns the encrypted-authorization response type rather than CCAuthorizeResponse,
			' so handlers for this operation cannot share code with the plain authorization
			' handlers.
			Return CType(Me.results(0),CCAuthorizeEncryptedResponse)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class SaveSwipedCardEncryptedCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' For this operation the array has two slots: slot 0 holds the integer result and slot 1 holds
	''' its presence flag.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property SaveSwipedCardEncryptedResult() As Integer
		Get
			' Both result properties run this check, so reading either one after a failed call
			' throws.
			Me.RaiseExceptionIfNecessary
			' In Visual Basic, converting a Nothing Object to Integer yields 0. A missing value
			' would therefore read as 0 here, which is why SaveSwipedCardEncryptedResultSpecified
			' exists.
			Return CType(Me.results(0),Integer)
		End Get
	End Property
	
	'''<remarks/>
	Public ReadOnly Property SaveSwipedCardEncryptedResultSpecified() As Boolean
		Get
			Me.RaiseExceptionIfNecessary
			' Reads slot 1. For example, a results array of {42, True} means the service returned
			' 42, while {0, False} means no value came back and the 0 carries no meaning.
			Return CType(Me.results(1),Boolean)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetUpdatedTransactionInfoCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Results array whose slot 0 holds an array of card transactions.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As CCTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Casts to a CCTransaction array. A Nothing slot comes back as Nothing rather than an
			' empty array, so callers should test it before iterating.
			Return CType(Me.results(0),CCTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		' Keeps the proxy's results array for the Result property to read later.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Returns the array of ATM transaction records produced by the all-transactions call.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		' Stores the results array, whose slot 0 holds a transaction array.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Returns the date-filtered transaction list. Nothing is passed through unchanged.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateAndEntityGuidListCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the query filtered by date and a list of entity identifiers.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransacionsGenericFindCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the generic find operation, cast to the same transaction array type the
			' other queries return.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateAndInmateIDCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the query filtered by date and inmate id. A failed call throws above
			' before this cast runs.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateAndNameCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the query filtered by date and name.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateAndAmountCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the query filtered by date and amount.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllByDateAndTransGuidListCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the query filtered by date and a list of transaction identifiers.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllFraudulentCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the fraudulent-transactions query.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionsAllFraudulentByDateCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the fraudulent-transactions query restricted by date.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionByIDCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Even a lookup by a single id returns an array here, so callers take an element from
			' it, for example index 0, after checking that it is not Nothing and not empty.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class GetTransactionSuccessfulByOrigTransactionIDCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As wsATMTransaction()
		Get
			Me.RaiseExceptionIfNecessary
			' Result for the successful transaction matching an original transaction id, also
			' returned as an array that may be Nothing.
			Return CType(Me.results(0),wsATMTransaction())
		End Get
	End Property
End Class

End Namespace
