' Holds one customer record that travels as XML through the System.Xml.Serialization
' XmlSerializer, one child element per public property. Each value sits in a private backing field
' behind a property that only reads or writes it, with no checks, conversions or side effects.
' Every non-string property is paired with a matching "Specified" Boolean. That flag decides
' whether the element is written on output, and on input it records whether the element was
' present. Every string property is marked nullable, so a string left as Nothing is still written,
' as an explicit nil element. Callers must set both a value and its flag before serializing, and
' should check the flag after deserializing before trusting a value.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace CreditCardFunctions
''' <summary>
''' The XmlType namespace places the mapped XML type and its elements in that schema namespace, so
''' peers must use the same one. Serializable allows runtime serialization of the private fields.
''' DebuggerStepThrough makes the debugger step over every accessor below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
Public Class wsATMCustomer
    Inherits Object
    
    ''' <summary>
    ''' Backing store for AchThreshold; like every Integer field here it starts at 0 until set, and
    ''' nothing limits its range.
    ''' </summary>
    Private achThresholdField As Integer
    
    ''' <summary>
    ''' Starts False, so AchThreshold is left out of the XML until a caller or the deserializer sets
    ''' this to True.
    ''' </summary>
    Private achThresholdFieldSpecified As Boolean
    
    ''' <summary>
    ''' String fields start as Nothing; because each string property is nullable, an unset one is
    ''' written as an element marked xsi:nil rather than being dropped.
    ''' </summary>
    Private addressField As String
    
    Private bankAccountNumberField As String
    
    Private bankAccountNumber2Field As String
    
    Private bankAccountNumberMTField As String
    
    Private bankAccountTypeField As String
    
    Private bankNameField As String
    
    Private bankRoutingNumberField As String
    
    Private bankRoutingNumber2Field As String
    
    Private bankRoutingNumberMTField As String
    
    ''' <summary>
    ''' Plain Integer with no enumeration behind it, so any value the caller stores is written as it
    ''' stands.
    ''' </summary>
    Private batchTypeField As Integer
    
    Private batchTypeFieldSpecified As Boolean
    
    Private branchIDField As String
    
    Private cityField As String
    
    Private codeField As String
    
    Private contactEmailField As String
    
    Private contactNameField As String
    
    ''' <summary>
    ''' Defaults to Date.MinValue until assigned; creationDateFieldSpecified below keeps that
    ''' default off the wire unless it is turned on.
    ''' </summary>
    Private creationDateField As Date
    
    Private creationDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' This and the other Boolean fields start False, so without their Specified flags an unset
    ''' value cannot be told apart from an explicit False.
    ''' </summary>
    Private creditCardsEnabledField As Boolean
    
    Private creditCardsEnabledFieldSpecified As Boolean
    
    Private customerIDField As Integer
    
    Private customerIDFieldSpecified As Boolean
    
    Private daylightSavingAdjustField As Boolean
    
    Private daylightSavingAdjustFieldSpecified As Boolean
    
    Private debitCardsEnabledField As Boolean
    
    Private debitCardsEnabledFieldSpecified As Boolean
    
    Private debitFeeEnabledField As Boolean
    
    Private debitFeeEnabledFieldSpecified As Boolean
    
    Private eINField As String
    
    Private excludeFromGCAchField As Boolean
    
    Private excludeFromGCAchFieldSpecified As Boolean
    
    Private faxField As String
    
    Private feePaymentAltDepositorSearchField As Boolean
    
    Private feePaymentAltDepositorSearchFieldSpecified As Boolean
    
    Private feePaymentLimitField As Integer
    
    Private feePaymentLimitFieldSpecified As Boolean
    
    Private feePaymentLimitEnabledField As Boolean
    
    Private feePaymentLimitEnabledFieldSpecified As Boolean
    
    ''' <summary>
    ''' Short rather than Integer, so the period values are limited to -32768 through 32767; under
    ''' Option Strict, assigning an Integer here needs an explicit CShort.
    ''' </summary>
    Private feePaymentLimitPeriodField As Short
    
    Private feePaymentLimitPeriodFieldSpecified As Boolean
    
    Private isACHField As Boolean
    
    Private isACHFieldSpecified As Boolean
    
    Private isActiveField As Boolean
    
    Private isActiveFieldSpecified As Boolean
    
    Private nameField As String
    
    Private caldenexPassField As String
    
    Private caldenexPinTypeField As Short
    
    Private caldenexPinTypeFieldSpecified As Boolean
    
    Private caldenexRoutingIDField As String
    
    Private caldenexSiteCodeField As String
    
    Private caldenexSrcIdField As String
    
    Private caldenexUserField As String
    
    Private partnerFeeCollectField As Boolean
    
    Private partnerFeeCollectFieldSpecified As Boolean
    
    Private payeeNumberField As String
    
    Private phoneField As String
    
    Private physicalAddressField As String
    
    Private physicalCityField As String
    
    Private physicalStateField As String
    
    Private physicalZIPField As String
    
    Private routingCodeField As String
    
    Private settlementBankField As Integer
    
    Private settlementBankFieldSpecified As Boolean
    
    Private sheriffNameField As String
    
    Private stateField As String
    
    Private transLimitField As Integer
    
    Private transLimitFieldSpecified As Boolean
    
    Private transLimitEnabledField As Boolean
    
    Private transLimitEnabledFieldSpecified As Boolean
    
    Private transLimitPeriodField As Short
    
    Private transLimitPeriodFieldSpecified As Boolean
    
    Private transysaANIField As String
    
    Private transysaAgentNumberField As String
    
    Private transysaClientIDField As String
    
    ''' <summary>
    ''' Double backing field; it is written through XmlConvert, which uses invariant formatting, so
    ''' 5.5 goes out as "5.5" whatever the machine's culture is.
    ''' </summary>
    Private uTCOffsetField As Double
    
    Private uTCOffsetFieldSpecified As Boolean
    
    Private voucherDesc1Field As String
    
    Private voucherDesc2Field As String
    
    Private zIPField As String
    
    ''' <summary>
    ''' Accepts any Integer, negative ones included; nothing here checks the value against other
    ''' members.
    ''' </summary>
    Public Property AchThreshold() As Integer
        Get
            Return Me.achThresholdField
        End Get
        Set
            Me.achThresholdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag from becoming an element of its own. The serializer pairs it with
    ''' AchThreshold through the "Specified" suffix on the same name, so renaming either one alone
    ''' breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AchThresholdSpecified() As Boolean
        Get
            Return Me.achThresholdFieldSpecified
        End Get
        Set
            Me.achThresholdFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' IsNullable makes Address = Nothing serialize as an Address element carrying xsi:nil="true".
    ''' On input, such an element reads back as Nothing, and an absent element also leaves Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Address() As String
        Get
            Return Me.addressField
        End Get
        Set
            Me.addressField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Account and routing numbers are kept as strings, so leading zeros and any other characters
    ''' pass through unchanged and are never checked or padded.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankAccountNumber() As String
        Get
            Return Me.bankAccountNumberField
        End Get
        Set
            Me.bankAccountNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankAccountNumber2() As String
        Get
            Return Me.bankAccountNumber2Field
        End Get
        Set
            Me.bankAccountNumber2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' The MT, 2 and plain variants of the account and routing numbers are separate elements with
    ''' no link in this class; setting one never fills the others.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankAccountNumberMT() As String
        Get
            Return Me.bankAccountNumberMTField
        End Get
        Set
            Me.bankAccountNumberMTField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankAccountType() As String
        Get
            Return Me.bankAccountTypeField
        End Get
        Set
            Me.bankAccountTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankName() As String
        Get
            Return Me.bankNameField
        End Get
        Set
            Me.bankNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankRoutingNumber() As String
        Get
            Return Me.bankRoutingNumberField
        End Get
        Set
            Me.bankRoutingNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankRoutingNumber2() As String
        Get
            Return Me.bankRoutingNumber2Field
        End Get
        Set
            Me.bankRoutingNumber2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BankRoutingNumberMT() As String
        Get
            Return Me.bankRoutingNumberMTField
        End Get
        Set
            Me.bankRoutingNumberMTField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No mapping to named values exists here, so callers must know which integers the receiving
    ''' service accepts.
    ''' </summary>
    Public Property BatchType() As Integer
        Get
            Return Me.batchTypeField
        End Get
        Set
            Me.batchTypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Must be set True along with BatchType, or the batch type is silently left out of the
    ''' outgoing XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BatchTypeSpecified() As Boolean
        Get
            Return Me.batchTypeFieldSpecified
        End Get
        Set
            Me.batchTypeFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BranchID() As String
        Get
            Return Me.branchIDField
        End Get
        Set
            Me.branchIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Code() As String
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ContactEmail() As String
        Get
            Return Me.contactEmailField
        End Get
        Set
            Me.contactEmailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ContactName() As String
        Get
            Return Me.contactNameField
        End Get
        Set
            Me.contactNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The serializer writes this as an xs:dateTime whose time-zone part follows the value's Kind.
    ''' A Utc value gets a Z suffix, a Local value gets its offset, and an Unspecified value gets
    ''' neither.
    ''' </summary>
    Public Property CreationDate() As Date
        Get
            Return Me.creationDateField
        End Get
        Set
            Me.creationDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' After deserializing, False here means the element was absent and CreationDate still holds
    ''' Date.MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CreationDateSpecified() As Boolean
        Get
            Return Me.creationDateFieldSpecified
        End Get
        Set
            Me.creationDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Together with CreditCardsEnabledSpecified this gives three states: absent (flag False),
    ''' explicitly False, and explicitly True.
    ''' </summary>
    Public Property CreditCardsEnabled() As Boolean
        Get
            Return Me.creditCardsEnabledField
        End Get
        Set
            Me.creditCardsEnabledField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CreditCardsEnabledSpecified() As Boolean
        Get
            Return Me.creditCardsEnabledFieldSpecified
        End Get
        Set
            Me.creditCardsEnabledFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' A CustomerID of 0 is ambiguous on its own. It can be a real 0 from the XML or simply the
    ''' default, and only CustomerIDSpecified tells which.
    ''' </summary>
    Public Property CustomerID() As Integer
        Get
            Return Me.customerIDField
        End Get
        Set
            Me.customerIDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' To send a customer ID, set CustomerID first and then set this to True. If this stays False,
    ''' the ID element is omitted even when CustomerID is nonzero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CustomerIDSpecified() As Boolean
        Get
            Return Me.customerIDFieldSpecified
        End Get
        Set
            Me.customerIDFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored independently of UTCOffset; neither property reads or adjusts the other.
    ''' </summary>
    Public Property DaylightSavingAdjust() As Boolean
        Get
            Return Me.daylightSavingAdjustField
        End Get
        Set
            Me.daylightSavingAdjustField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DaylightSavingAdjustSpecified() As Boolean
        Get
            Return Me.daylightSavingAdjustFieldSpecified
        End Get
        Set
            Me.daylightSavingAdjustFieldSpecified = value
        End Set
    End Property
    
    Public Property DebitCardsEnabled() As Boolean
        Get
            Return Me.debitCardsEnabledField
        End Get
        Set
            Me.debitCardsEnabledField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DebitCardsEnabledSpecified() As Boolean
        Get
            Return Me.debitCardsEnabledFieldSpecified
        End Get
        Set
            Me.debitCardsEnabledFieldSpecified = value
        End Set
    End Property
    
    Public Property DebitFeeEnabled() As Boolean
        Get
            Return Me.debitFeeEnabledField
        End Get
        Set
            Me.debitFeeEnabledField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DebitFeeEnabledSpecified() As Boolean
        Get
            Return Me.debitFeeEnabledFieldSpecified
        End Get
        Set
            Me.debitFeeEnabledFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property EIN() As String
        Get
            Return Me.eINField
        End Get
        Set
            Me.eINField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A False flag leaves this element out, so the receiver sees no value rather than False.
    ''' </summary>
    Public Property ExcludeFromGCAch() As Boolean
        Get
            Return Me.excludeFromGCAchField
        End Get
        Set
            Me.excludeFromGCAchField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExcludeFromGCAchSpecified() As Boolean
        Get
            Return Me.excludeFromGCAchFieldSpecified
        End Get
        Set
            Me.excludeFromGCAchFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other Boolean switches, it reaches the XML only when
    ''' FeePaymentAltDepositorSearchSpecified is True.
    ''' </summary>
    Public Property FeePaymentAltDepositorSearch() As Boolean
        Get
            Return Me.feePaymentAltDepositorSearchField
        End Get
        Set
            Me.feePaymentAltDepositorSearchField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FeePaymentAltDepositorSearchSpecified() As Boolean
        Get
            Return Me.feePaymentAltDepositorSearchFieldSpecified
        End Get
        Set
            Me.feePaymentAltDepositorSearchFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The limit, its Enabled switch and its Period are three independent members, each with its
    ''' own flag. For example, FeePaymentLimit = 250 with FeePaymentLimitSpecified = True, but the
    ''' Enabled and Period flags left False, sends only the limit element.
    ''' </summary>
    Public Property FeePaymentLimit() As Integer
        Get
            Return Me.feePaymentLimitField
        End Get
        Set
            Me.feePaymentLimitField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FeePaymentLimitSpecified() As Boolean
        Get
            Return Me.feePaymentLimitFieldSpecified
        End Get
        Set
            Me.feePaymentLimitFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting this True does not turn on FeePaymentLimitSpecified or any other flag; each must be
    ''' set separately.
    ''' </summary>
    Public Property FeePaymentLimitEnabled() As Boolean
        Get
            Return Me.feePaymentLimitEnabledField
        End Get
        Set
            Me.feePaymentLimitEnabledField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FeePaymentLimitEnabledSpecified() As Boolean
        Get
            Return Me.feePaymentLimitEnabledFieldSpecified
        End Get
        Set
            Me.feePaymentLimitEnabledFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Short value whose meaning is not fixed here; the class stores and writes any number in the
    ''' Short range.
    ''' </summary>
    Public Property FeePaymentLimitPeriod() As Short
        Get
            Return Me.feePaymentLimitPeriodField
        End Get
        Set
            Me.feePaymentLimitPeriodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FeePaymentLimitPeriodSpecified() As Boolean
        Get
            Return Me.feePaymentLimitPeriodFieldSpecified
        End Get
        Set
            Me.feePaymentLimitPeriodFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Read and written independently of AchThreshold and ExcludeFromGCAch; no combination is
    ''' enforced.
    ''' </summary>
    Public Property IsACH() As Boolean
        Get
            Return Me.isACHField
        End Get
        Set
            Me.isACHField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IsACHSpecified() As Boolean
        Get
            Return Me.isACHFieldSpecified
        End Get
        Set
            Me.isACHFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' When IsActiveSpecified is False after reading, IsActive reports False, the same as an
    ''' explicit False, so check the flag before treating the customer as inactive.
    ''' </summary>
    Public Property IsActive() As Boolean
        Get
            Return Me.isActiveField
        End Get
        Set
            Me.isActiveField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IsActiveSpecified() As Boolean
        Get
            Return Me.isActiveFieldSpecified
        End Get
        Set
            Me.isActiveFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable like the other strings, so an unset Name still produces an element, marked nil.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CaldenexPass is held and sent as plain element text. Nothing in this class masks or encodes it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CaldenexPass() As String
        Get
            Return Me.caldenexPassField
        End Get
        Set
            Me.caldenexPassField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same Short-plus-flag pattern as the limit periods, so it is omitted unless
    ''' CaldenexPinTypeSpecified is True.
    ''' </summary>
    Public Property CaldenexPinType() As Short
        Get
            Return Me.caldenexPinTypeField
        End Get
        Set
            Me.caldenexPinTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CaldenexPinTypeSpecified() As Boolean
        Get
            Return Me.caldenexPinTypeFieldSpecified
        End Get
        Set
            Me.caldenexPinTypeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The Caldenex string settings are separate nullable elements, and setting one never fills or
    ''' checks the others.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CaldenexRoutingID() As String
        Get
            Return Me.caldenexRoutingIDField
        End Get
        Set
            Me.caldenexRoutingIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CaldenexSiteCode() As String
        Get
            Return Me.caldenexSiteCodeField
        End Get
        Set
            Me.caldenexSiteCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CaldenexSrcId() As String
        Get
            Return Me.caldenexSrcIdField
        End Get
        Set
            Me.caldenexSrcIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CaldenexUser() As String
        Get
            Return Me.caldenexUserField
        End Get
        Set
            Me.caldenexUserField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Boolean switch that reaches the XML only when PartnerFeeCollectSpecified is True.
    ''' </summary>
    Public Property PartnerFeeCollect() As Boolean
        Get
            Return Me.partnerFeeCollectField
        End Get
        Set
            Me.partnerFeeCollectField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PartnerFeeCollectSpecified() As Boolean
        Get
            Return Me.partnerFeeCollectFieldSpecified
        End Get
        Set
            Me.partnerFeeCollectFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a string, so numeric-looking payee numbers keep their exact characters, leading
    ''' zeros included.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PayeeNumber() As String
        Get
            Return Me.payeeNumberField
        End Get
        Set
            Me.payeeNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The physical address fields are separate from Address, City, State and ZIP; no code here
    ''' copies one set into the other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PhysicalAddress() As String
        Get
            Return Me.physicalAddressField
        End Get
        Set
            Me.physicalAddressField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PhysicalCity() As String
        Get
            Return Me.physicalCityField
        End Get
        Set
            Me.physicalCityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PhysicalState() As String
        Get
            Return Me.physicalStateField
        End Get
        Set
            Me.physicalStateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PhysicalZIP() As String
        Get
            Return Me.physicalZIPField
        End Get
        Set
            Me.physicalZIPField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property RoutingCode() As String
        Get
            Return Me.routingCodeField
        End Get
        Set
            Me.routingCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Integer identifier with no lookup here; 0 is both the default and a storable value, so rely
    ''' on SettlementBankSpecified.
    ''' </summary>
    Public Property SettlementBank() As Integer
        Get
            Return Me.settlementBankField
        End Get
        Set
            Me.settlementBankField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SettlementBankSpecified() As Boolean
        Get
            Return Me.settlementBankFieldSpecified
        End Get
        Set
            Me.settlementBankFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable string with no length or format rule in this class.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property SheriffName() As String
        Get
            Return Me.sheriffNameField
        End Get
        Set
            Me.sheriffNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property State() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, TransLimit = 500 with TransLimitSpecified left False writes no TransLimit
    ''' element, so the receiver never sees the 500.
    ''' </summary>
    Public Property TransLimit() As Integer
        Get
            Return Me.transLimitField
        End Get
        Set
            Me.transLimitField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TransLimitSpecified() As Boolean
        Get
            Return Me.transLimitFieldSpecified
        End Get
        Set
            Me.transLimitFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Enabled, limit and period are sent only as far as each one's own flag allows, so a limit can
    ''' arrive without its switch or period.
    ''' </summary>
    Public Property TransLimitEnabled() As Boolean
        Get
            Return Me.transLimitEnabledField
        End Get
        Set
            Me.transLimitEnabledField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TransLimitEnabledSpecified() As Boolean
        Get
            Return Me.transLimitEnabledFieldSpecified
        End Get
        Set
            Me.transLimitEnabledFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Short period value; Option Strict requires an explicit narrowing conversion when assigning
    ''' it from an Integer expression.
    ''' </summary>
    Public Property TransLimitPeriod() As Short
        Get
            Return Me.transLimitPeriodField
        End Get
        Set
            Me.transLimitPeriodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TransLimitPeriodSpecified() As Boolean
        Get
            Return Me.transLimitPeriodFieldSpecified
        End Get
        Set
            Me.transLimitPeriodFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The Transysa strings are independent nullable elements, each written as nil when left as
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TransysaANI() As String
        Get
            Return Me.transysaANIField
        End Get
        Set
            Me.transysaANIField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TransysaAgentNumber() As String
        Get
            Return Me.transysaAgentNumberField
        End Get
        Set
            Me.transysaAgentNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TransysaClientID() As String
        Get
            Return Me.transysaClientIDField
        End Get
        Set
            Me.transysaClientIDField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Double with no range check; negative and fractional values are stored exactly as given.
    ''' </summary>
    Public Property UTCOffset() As Double
        Get
            Return Me.uTCOffsetField
        End Get
        Set
            Me.uTCOffsetField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Without this set True, UTCOffset is omitted, and on input a missing element leaves the
    ''' offset at 0 with this flag False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property UTCOffsetSpecified() As Boolean
        Get
            Return Me.uTCOffsetFieldSpecified
        End Get
        Set
            Me.uTCOffsetFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' VoucherDesc1 and VoucherDesc2 are separate elements, and neither falls back to the other
    ''' when empty or Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property VoucherDesc1() As String
        Get
            Return Me.voucherDesc1Field
        End Get
        Set
            Me.voucherDesc1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property VoucherDesc2() As String
        Get
            Return Me.voucherDesc2Field
        End Get
        Set
            Me.voucherDesc2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' ZIP is a string, so ZIP+4 forms and leading zeros are kept as written, with no format
    ''' validation.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ZIP() As String
        Get
            Return Me.zIPField
        End Get
        Set
            Me.zIPField = value
        End Set
    End Property
End Class
End Namespace
