' Carries one customer record between .NET code and an XML service: contact details, two sets of
' address fields, several bank account pairs, time-zone settings, and limit and fee switches. Each
' public property wraps exactly one private field and only reads or replaces it, so the fields are
' the only state and no property reads another. XmlSerializer creates an instance through the
' parameterless constructor, then calls each setter as it meets the matching element. When
' writing, it calls the getters in declaration order. The class itself needs no call order, and a
' caller may set any subset of properties.
Namespace CCService
''' <summary>
''' XmlSerializer reads and writes this type in the namespace given here, and each element name
''' comes from a public property name. Renaming a property or changing the namespace therefore
''' changes the XML the service receives. Properties are written in declaration order, so moving one
''' changes the element order as well.
''' </summary>
<Serializable(),
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThrough(),
 System.ComponentModel.DesignerCategory("code"),
 System.Xml.Serialization.XmlType([Namespace]:="http://secure.service.example/Legacy")>
Public Class wsATMCustomer

    ''' <summary>
    ''' Serializable lets the binary formatter copy this object, and that formatter stores these
    ''' private fields, not the properties. Renaming a field breaks reading a binary copy made under
    ''' the old name. Each field starts at its type default: Nothing for strings, zero for numbers,
    ''' False for flags.
    ''' </summary>
    Private customerIDField As Integer
    Private codeField As String
    Private nameField As String
    Private addressField As String
    Private cityField As String
    Private stateField As String
    ''' <summary>
    ''' A String rather than a number, so a code such as "02134" keeps its leading zero; held as an
    ''' Integer it would become 2134 and lose a digit.
    ''' </summary>
    Private zIPField As String
    ''' <summary>
    ''' Held as text, so any punctuation or spacing the caller supplies is kept exactly as given.
    ''' </summary>
    Private phoneField As String
    Private faxField As String
    Private contactNameField As String
    Private sheriffNameField As String
    ''' <summary>
    ''' Nothing links this flag to the bank account fields below; clearing it leaves
    ''' BankRoutingNumber and BankAccountNumber as they were.
    ''' </summary>
    Private isACHField As Boolean
    Private bankNameField As String
    ''' <summary>
    ''' Text, like ZIP, so leading zeros in the number survive the XML round trip.
    ''' </summary>
    Private bankRoutingNumberField As String
    Private bankAccountNumberField As String
    Private bankAccountTypeField As String
    ''' <summary>
    ''' Starts as False, so a newly built object reads as inactive until the setter or the
    ''' deserializer assigns it.
    ''' </summary>
    Private isActiveField As Boolean
    ''' <summary>
    ''' Double keeps a fractional value through the XML round trip. Nothing here restricts its range
    ''' or sign.
    ''' </summary>
    Private uTCOffsetField As Double
    ''' <summary>
    ''' Kept apart from uTCOffsetField; no code here adds a daylight hour to the offset or otherwise
    ''' combines the two.
    ''' </summary>
    Private daylightSavingAdjustField As Boolean
    ''' <summary>
    ''' Integer holds whole numbers from -2,147,483,648 to 2,147,483,647, so any fractional amount
    ''' must be dealt with before it reaches this field.
    ''' </summary>
    Private achThresholdField As Integer
    Private payeeNumberField As String
    ''' <summary>
    ''' An Integer, while RoutingCode and the routing numbers are strings; an unset value reads as
    ''' 0.
    ''' </summary>
    Private settlementBankField As Integer
    Private routingCodeField As String
    Private voucherDesc1Field As String
    Private voucherDesc2Field As String
    ''' <summary>
    ''' This second account and routing pair is stored separately from the first; either pair may be
    ''' filled while the other stays Nothing.
    ''' </summary>
    Private bankAccountNumber2Field As String
    Private bankRoutingNumber2Field As String
    Private eINField As String
    Private contactEmailField As String
    ''' <summary>
    ''' A String, unlike the Integer CustomerID, so values are compared and stored as text with no
    ''' numeric conversion.
    ''' </summary>
    Private branchIDField As String
    ''' <summary>
    ''' Date is a value type and is always written. If it was never set it goes out as Date.MinValue
    ''' rather than being left out.
    ''' </summary>
    Private creationDateField As Date
    Private caldenexUserField As String
    Private caldenexPassField As String
    Private caldenexSrcIdField As String
    Private caldenexRoutingIDField As String
    Private caldenexSiteCodeField As String
    Private transLimitEnabledField As Boolean
    Private transLimitField As Integer
    ''' <summary>
    ''' Short holds only -32768 to 32767, a narrower range than the Integer used for TransLimit.
    ''' </summary>
    Private transLimitPeriodField As Short
    Private partnerFeeCollectField As Boolean
    Private debitFeeEnabledField As Boolean
    Private transysaClientIDField As String
    Private transysaANIField As String
    Private transysaAgentNumberField As String
    Private debitCardsEnabledField As Boolean
    Private batchTypeField As Integer
    Private creditCardsEnabledField As Boolean
    Private feePaymentLimitEnabledField As Boolean
    Private feePaymentAltDepositorSearchField As Boolean
    Private feePaymentLimitField As Integer
    Private feePaymentLimitPeriodField As Short
    ''' <summary>
    ''' A third account and routing pair, again with no link to the other two pairs.
    ''' </summary>
    Private bankAccountNumberMTField As String
    Private bankRoutingNumberMTField As String
    Private caldenexPinTypeField As Short
    ''' <summary>
    ''' The physical address fields sit apart from Address, City, State and ZIP; nothing copies one
    ''' set into the other, so a caller who wants them equal must set both.
    ''' </summary>
    Private physicalAddressField As String
    Private physicalCityField As String
    Private physicalStateField As String
    Private physicalZIPField As String
    Private excludeFromGCAchField As Boolean

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create the object while reading
    ''' XML; without it deserialization fails.
    ''' </summary>
    Public Sub New()
        ' Runs only Object's constructor, so a new instance has every field at its type default
        ' until a setter or the deserializer assigns it.
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Every accessor in this class stores and returns its value unchanged, with no validation,
    ''' trimming or null check.
    ''' </summary>
    Public Property CustomerID As Integer
        Get
            ' Returns the field directly, so reading twice with no set in between yields the same
            ' value.
            Return Me.customerIDField
        End Get
        Set(value As Integer)
            ' Any Integer is kept, including zero and negative numbers, and nothing here checks
            ' that the ID is unique.
            Me.customerIDField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer leaves a string property that is Nothing out of the XML, but writes an empty
    ''' string as an empty element, so the receiver can tell the two apart.
    ''' </summary>
    Public Property Code As String
        Get
            ' Returns Nothing until set, so a caller that calls string methods on the result must
            ' check for Nothing first.
            Return Me.codeField
        End Get
        Set(value As String)
            Me.codeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer escapes markup characters on write and restores them on read, so "A &amp; B"
    ''' travels as "A &amp;amp; B" and comes back unchanged. Characters not allowed in XML 1.0, such
    ''' as U+0001, make writing fail instead.
    ''' </summary>
    Public Property Name As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property Address As String
        Get
            Return Me.addressField
        End Get
        Set(value As String)
            Me.addressField = value
        End Set
    End Property

    Public Property City As String
        Get
            Return Me.cityField
        End Get
        Set(value As String)
            Me.cityField = value
        End Set
    End Property

    Public Property State As String
        Get
            Return Me.stateField
        End Get
        Set(value As String)
            Me.stateField = value
        End Set
    End Property

    Public Property ZIP As String
        Get
            Return Me.zIPField
        End Get
        Set(value As String)
            Me.zIPField = value
        End Set
    End Property

    Public Property Phone As String
        Get
            Return Me.phoneField
        End Get
        Set(value As String)
            Me.phoneField = value
        End Set
    End Property

    Public Property Fax As String
        Get
            Return Me.faxField
        End Get
        Set(value As String)
            Me.faxField = value
        End Set
    End Property

    Public Property ContactName As String
        Get
            Return Me.contactNameField
        End Get
        Set(value As String)
            Me.contactNameField = value
        End Set
    End Property

    Public Property SheriffName As String
        Get
            Return Me.sheriffNameField
        End Get
        Set(value As String)
            Me.sheriffNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean, Integer, Short and Double properties are always written. A value that was never
    ''' assigned goes out as False or zero and cannot be told apart from one set on purpose.
    ''' </summary>
    Public Property IsACH As Boolean
        Get
            ' XmlSerializer writes a Boolean as "true" or "false"; when reading, it also accepts
            ' "1" and "0".
            Return Me.isACHField
        End Get
        Set(value As Boolean)
            Me.isACHField = value
        End Set
    End Property

    Public Property BankName As String
        Get
            Return Me.bankNameField
        End Get
        Set(value As String)
            Me.bankNameField = value
        End Set
    End Property

    Public Property BankRoutingNumber As String
        Get
            Return Me.bankRoutingNumberField
        End Get
        Set(value As String)
            Me.bankRoutingNumberField = value
        End Set
    End Property

    Public Property BankAccountNumber As String
        Get
            Return Me.bankAccountNumberField
        End Get
        Set(value As String)
            Me.bankAccountNumberField = value
        End Set
    End Property

    Public Property BankAccountType As String
        Get
            Return Me.bankAccountTypeField
        End Get
        Set(value As String)
            Me.bankAccountTypeField = value
        End Set
    End Property

    Public Property IsActive As Boolean
        Get
            Return Me.isActiveField
        End Get
        Set(value As Boolean)
            Me.isActiveField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes a Double in round-trip text form, so -5.5 goes out as "-5.5". NaN and
    ''' the infinities are written as "NaN", "INF" and "-INF" and are read back the same way.
    ''' </summary>
    Public Property UTCOffset As Double
        Get
            Return Me.uTCOffsetField
        End Get
        Set(value As Double)
            Me.uTCOffsetField = value
        End Set
    End Property

    Public Property DaylightSavingAdjust As Boolean
        Get
            Return Me.daylightSavingAdjustField
        End Get
        Set(value As Boolean)
            Me.daylightSavingAdjustField = value
        End Set
    End Property

    ''' <summary>
    ''' The threshold is stored whether or not IsACH is set, and reading it does not consult the
    ''' flag.
    ''' </summary>
    Public Property AchThreshold As Integer
        Get
            Return Me.achThresholdField
        End Get
        Set(value As Integer)
            Me.achThresholdField = value
        End Set
    End Property

    Public Property PayeeNumber As String
        Get
            Return Me.payeeNumberField
        End Get
        Set(value As String)
            Me.payeeNumberField = value
        End Set
    End Property

    Public Property SettlementBank As Integer
        Get
            Return Me.settlementBankField
        End Get
        Set(value As Integer)
            Me.settlementBankField = value
        End Set
    End Property

    Public Property RoutingCode As String
        Get
            Return Me.routingCodeField
        End Get
        Set(value As String)
            Me.routingCodeField = value
        End Set
    End Property

    Public Property VoucherDesc1 As String
        Get
            Return Me.voucherDesc1Field
        End Get
        Set(value As String)
            Me.voucherDesc1Field = value
        End Set
    End Property

    Public Property VoucherDesc2 As String
        Get
            Return Me.voucherDesc2Field
        End Get
        Set(value As String)
            Me.voucherDesc2Field = value
        End Set
    End Property

    Public Property BankAccountNumber2 As String
        Get
            Return Me.bankAccountNumber2Field
        End Get
        Set(value As String)
            Me.bankAccountNumber2Field = value
        End Set
    End Property

    Public Property BankRoutingNumber2 As String
        Get
            Return Me.bankRoutingNumber2Field
        End Get
        Set(value As String)
            Me.bankRoutingNumber2Field = value
        End Set
    End Property

    Public Property EIN As String
        Get
            Return Me.eINField
        End Get
        Set(value As String)
            Me.eINField = value
        End Set
    End Property

    Public Property ContactEmail As String
        Get
            Return Me.contactEmailField
        End Get
        Set(value As String)
            Me.contactEmailField = value
        End Set
    End Property

    Public Property BranchID As String
        Get
            Return Me.branchIDField
        End Get
        Set(value As String)
            Me.branchIDField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes the Date according to its Kind. A Utc value ends in "Z", a Local value
    ''' carries the machine's offset, and an Unspecified value has neither. The same clock time can
    ''' therefore stand for different instants depending on how the value was created.
    ''' </summary>
    Public Property CreationDate As Date
        Get
            Return Me.creationDateField
        End Get
        Set(value As Date)
            Me.creationDateField = value
        End Set
    End Property

    Public Property CaldenexUser As String
        Get
            Return Me.caldenexUserField
        End Get
        Set(value As String)
            Me.caldenexUserField = value
        End Set
    End Property

    Public Property CaldenexPass As String
        Get
            Return Me.caldenexPassField
        End Get
        Set(value As String)
            Me.caldenexPassField = value
        End Set
    End Property

    Public Property CaldenexSrcId As String
        Get
            Return Me.caldenexSrcIdField
        End Get
        Set(value As String)
            Me.caldenexSrcIdField = value
        End Set
    End Property

    Public Property CaldenexRoutingID As String
        Get
            Return Me.caldenexRoutingIDField
        End Get
        Set(value As String)
            Me.caldenexRoutingIDField = value
        End Set
    End Property

    Public Property CaldenexSiteCode As String
        Get
            Return Me.caldenexSiteCodeField
        End Get
        Set(value As String)
            Me.caldenexSiteCodeField = value
        End Set
    End Property

    Public Property TransLimitEnabled As Boolean
        Get
            Return Me.transLimitEnabledField
        End Get
        Set(value As Boolean)
            Me.transLimitEnabledField = value
        End Set
    End Property

    ''' <summary>
    ''' The limit is stored whether or not TransLimitEnabled is set. Nothing in this class ties the
    ''' two together or checks TransLimitPeriod.
    ''' </summary>
    Public Property TransLimit As Integer
        Get
            Return Me.transLimitField
        End Get
        Set(value As Integer)
            Me.transLimitField = value
        End Set
    End Property

    ''' <summary>
    ''' Short, so assigning an Integer such as 40000 through CShort throws OverflowException. An XML
    ''' element holding a number outside -32768 to 32767 makes deserialization of the whole object
    ''' fail.
    ''' </summary>
    Public Property TransLimitPeriod As Short
        Get
            Return Me.transLimitPeriodField
        End Get
        Set(value As Short)
            Me.transLimitPeriodField = value
        End Set
    End Property

    Public Property PartnerFeeCollect As Boolean
        Get
            Return Me.partnerFeeCollectField
        End Get
        Set(value As Boolean)
            Me.partnerFeeCollectField = value
        End Set
    End Property

    Public Property DebitFeeEnabled As Boolean
        Get
            Return Me.debitFeeEnabledField
        End Get
        Set(value As Boolean)
            Me.debitFeeEnabledField = value
        End Set
    End Property

    Public Property TransysaClientID As String
        Get
            Return Me.transysaClientIDField
        End Get
        Set(value As String)
            Me.transysaClientIDField = value
        End Set
    End Property

    Public Property TransysaANI As String
        Get
            Return Me.transysaANIField
        End Get
        Set(value As String)
            Me.transysaANIField = value
        End Set
    End Property

    Public Property TransysaAgentNumber As String
        Get
            Return Me.transysaAgentNumberField
        End Get
        Set(value As String)
            Me.transysaAgentNumberField = value
        End Set
    End Property

    Public Property DebitCardsEnabled As Boolean
        Get
            Return Me.debitCardsEnabledField
        End Get
        Set(value As Boolean)
            Me.debitCardsEnabledField = value
        End Set
    End Property

    ''' <summary>
    ''' No set of allowed values is defined here, so any Integer is accepted, including 0 when the
    ''' property is never set.
    ''' </summary>
    Public Property BatchType As Integer
        Get
            Return Me.batchTypeField
        End Get
        Set(value As Integer)
            Me.batchTypeField = value
        End Set
    End Property

    Public Property CreditCardsEnabled As Boolean
        Get
            Return Me.creditCardsEnabledField
        End Get
        Set(value As Boolean)
            Me.creditCardsEnabledField = value
        End Set
    End Property

    Public Property FeePaymentLimitEnabled As Boolean
        Get
            Return Me.feePaymentLimitEnabledField
        End Get
        Set(value As Boolean)
            Me.feePaymentLimitEnabledField = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the fee limit flag and amount; it can be True while FeePaymentLimitEnabled is
    ''' False.
    ''' </summary>
    Public Property FeePaymentAltDepositorSearch As Boolean
        Get
            Return Me.feePaymentAltDepositorSearchField
        End Get
        Set(value As Boolean)
            Me.feePaymentAltDepositorSearchField = value
        End Set
    End Property

    ''' <summary>
    ''' As with TransLimit, this amount is stored separately from FeePaymentLimitEnabled and
    ''' FeePaymentLimitPeriod, and zero or negative values are accepted as given.
    ''' </summary>
    Public Property FeePaymentLimit As Integer
        Get
            Return Me.feePaymentLimitField
        End Get
        Set(value As Integer)
            Me.feePaymentLimitField = value
        End Set
    End Property

    ''' <summary>
    ''' Same Short range as TransLimitPeriod; the two periods are separate fields and may hold
    ''' different values.
    ''' </summary>
    Public Property FeePaymentLimitPeriod As Short
        Get
            Return Me.feePaymentLimitPeriodField
        End Get
        Set(value As Short)
            Me.feePaymentLimitPeriodField = value
        End Set
    End Property

    Public Property BankAccountNumberMT As String
        Get
            Return Me.bankAccountNumberMTField
        End Get
        Set(value As String)
            Me.bankAccountNumberMTField = value
        End Set
    End Property

    Public Property BankRoutingNumberMT As String
        Get
            Return Me.bankRoutingNumberMTField
        End Get
        Set(value As String)
            Me.bankRoutingNumberMTField = value
        End Set
    End Property

    ''' <summary>
    ''' Short like the limit periods, so the same -32768 to 32767 range applies, along with the
    ''' overflow on narrowing conversion.
    ''' </summary>
    Public Property CaldenexPinType As Short
        Get
            Return Me.caldenexPinTypeField
        End Get
        Set(value As Short)
            Me.caldenexPinTypeField = value
        End Set
    End Property

    Public Property PhysicalAddress As String
        Get
            Return Me.physicalAddressField
        End Get
        Set(value As String)
            Me.physicalAddressField = value
        End Set
    End Property

    Public Property PhysicalCity As String
        Get
            Return Me.physicalCityField
        End Get
        Set(value As String)
            Me.physicalCityField = value
        End Set
    End Property

    Public Property PhysicalState As String
        Get
            Return Me.physicalStateField
        End Get
        Set(value As String)
            Me.physicalStateField = value
        End Set
    End Property

    ''' <summary>
    ''' Same string handling as ZIP, so leading zeros are kept.
    ''' </summary>
    Public Property PhysicalZIP As String
        Get
            Return Me.physicalZIPField
        End Get
        Set(value As String)
            Me.physicalZIPField = value
        End Set
    End Property

    ''' <summary>
    ''' Last in declaration order, so its element is written after all the others; a receiver that
    ''' reads a fixed sequence finds it at the end.
    ''' </summary>
    Public Property ExcludeFromGCAch As Boolean
        Get
            Return Me.excludeFromGCAchField
        End Get
        Set(value As Boolean)
            ' Stores the flag alone; no other field changes when it is set.
            Me.excludeFromGCAchField = value
        End Set
    End Property
End Class
End Namespace
