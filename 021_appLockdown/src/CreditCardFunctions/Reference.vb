' Defines three data holders that the XmlSerializer converts to and from XML for a payment
' service: a large set of lookup parameters, a stored payment method, and a customer's start and
' end dates. Each public property only reads or writes its private backing field. No validation,
' trimming, parsing or formatting happens here, so whatever a caller assigns is exactly what goes
' into the XML. String properties marked IsNullable are written as nil elements when they hold
' Nothing. Value-type properties are paired with an ignored Boolean Specified flag, and that flag
' alone decides whether the element is written. The classes share no state, and their properties
' can be set in any order before the object is serialized.
Option Strict On
Option Explicit On


Namespace CreditCardFunctions
    
    ''' <summary>
    ''' Holds 78 String fields, all of which start as Nothing. Serializable allows runtime
    ''' serialization of the whole object graph, and DebuggerStepThrough makes the debugger skip
    ''' over the accessors. XmlType places the type in the given XML namespace, so renaming the
    ''' class or changing that namespace changes the qualified type the serializer reads and writes.
    ''' The properties are declared in ordinal alphabetical order, which is why ACSWindowSize comes
    ''' before AccountAgeIndicator ('C' sorts before 'c') and DFReferenceId before DeliveryEmail.
    ''' None of the element attributes sets an Order, so a new property should be placed in the same
    ''' sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Class CentinelLookupParameters
        
        ''' <summary>
        ''' Every backing field starts as Nothing. If a new instance has only Amount set, it
        ''' serializes to one element with text, 76 nil elements for the other nullable properties,
        ''' and no PaymentTicket element at all, because PaymentTicket is the single property
        ''' without IsNullable.
        ''' </summary>
        Private aCSWindowSizeField As String
        
        Private accountAgeIndicatorField As String
        
        Private accountChangeDateField As String
        
        Private accountChangeIndicatorField As String
        
        Private accountCreateDateField As String
        
        Private accountIDField As String
        
        Private accountPurchasesField As String
        
        Private accountPwdChangeDateField As String
        
        Private accountPwdChangeIndicatorField As String
        
        Private addCardAttemptsField As String
        
        Private addressMatchField As String
        
        Private alias_Field As String
        
        Private alternateAuthenticationDataField As String
        
        Private alternateAuthenticationDateField As String
        
        Private alternateAuthenticationMethodField As String
        
        Private amountField As String
        
        Private authenticationIndicatorField As String
        
        Private billingAddress1Field As String
        
        Private billingAddress2Field As String
        
        Private billingAddress3Field As String
        
        Private billingCityField As String
        
        Private billingCountryCodeField As String
        
        Private billingFirstNameField As String
        
        Private billingFullNameField As String
        
        Private billingLastNameField As String
        
        Private billingPhoneField As String
        
        Private billingPostalCodeField As String
        
        Private billingStateField As String
        
        Private browserHeaderField As String
        
        Private challengeIndicatorField As String
        
        Private custom_1Field As String
        
        Private custom_2Field As String
        
        Private custom_3Field As String
        
        Private custom_4Field As String
        
        Private custom_5Field As String
        
        Private dFReferenceIdField As String
        
        Private deliveryEmailField As String
        
        Private deliveryTimeframeField As String
        
        Private emailField As String
        
        Private fraudActivityField As String
        
        Private giftCardAmountField As String
        
        Private giftCardCountField As String
        
        Private giftCardCurrencyCodeField As String
        
        Private httpAcceptField As String
        
        Private iPAddressField As String
        
        Private merchantNameField As String
        
        Private merchantUrlField As String
        
        Private mobilePhoneField As String
        
        Private orderNumberField As String
        
        Private paymentAccountAgeField As String
        
        Private paymentAccountIndicatorField As String
        
        Private paymentTicketField As String
        
        Private preOrderDateField As String
        
        Private preOrderIndicatorField As String
        
        Private priorAuthenticationMethodField As String
        
        Private priorAuthenticationRefField As String
        
        Private priorAuthenticationTimeField As String
        
        Private prioriAuthenticationDataField As String
        
        Private productCodeField As String
        
        Private reorderIndicatorField As String
        
        Private sdkMaxTimeoutField As String
        
        Private shippingAddress1Field As String
        
        Private shippingAddress2Field As String
        
        Private shippingAddress3Field As String
        
        Private shippingAddressUsageDateField As String
        
        Private shippingAddressUsageIndicatorField As String
        
        Private shippingCityField As String
        
        Private shippingCountryCodeField As String
        
        Private shippingMethodIndicatorField As String
        
        Private shippingNameIndicatorField As String
        
        Private shippingPostalCodeField As String
        
        Private shippingStaeField As String
        
        Private tokenField As String
        
        Private tranasctionCountYearField As String
        
        Private transactionCountDayField As String
        
        Private transactionModeField As String
        
        Private userAgentField As String
        
        Private workPhoneField As String
        
        ''' <summary>
        ''' With IsNullable true, Nothing is written as an element carrying xsi:nil="true" instead
        ''' of being left out. An empty string is written as an empty element, so a receiver can
        ''' tell "not given" apart from "given as blank". The element name is taken from the
        ''' property name because no ElementName is supplied.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ACSWindowSize() As String
            Get
                Return Me.aCSWindowSizeField
            End Get
            Set
                Me.aCSWindowSizeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountAgeIndicator() As String
            Get
                Return Me.accountAgeIndicatorField
            End Get
            Set
                Me.accountAgeIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The date is kept as a string, so no DateTime conversion or culture handling takes place
        ''' here. The caller must supply the text in whatever format the service expects, because it
        ''' is sent character for character.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountChangeDate() As String
            Get
                Return Me.accountChangeDateField
            End Get
            Set
                Me.accountChangeDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountChangeIndicator() As String
            Get
                Return Me.accountChangeIndicatorField
            End Get
            Set
                Me.accountChangeIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other date properties in this class, this one is plain text. A value such as
        ''' "2020-1-5" would be sent exactly as typed, with no normalisation.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountCreateDate() As String
            Get
                Return Me.accountCreateDateField
            End Get
            Set
                Me.accountCreateDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountID() As String
            Get
                Return Me.accountIDField
            End Get
            Set
                Me.accountIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountPurchases() As String
            Get
                Return Me.accountPurchasesField
            End Get
            Set
                Me.accountPurchasesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountPwdChangeDate() As String
            Get
                Return Me.accountPwdChangeDateField
            End Get
            Set
                Me.accountPwdChangeDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountPwdChangeIndicator() As String
            Get
                Return Me.accountPwdChangeIndicatorField
            End Get
            Set
                Me.accountPwdChangeIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Counts are held as strings, so "3", "03" and "three" are all accepted here and sent
        ''' unchanged. Any numeric check has to happen before assignment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddCardAttempts() As String
            Get
                Return Me.addCardAttemptsField
            End Get
            Set
                Me.addCardAttemptsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressMatch() As String
            Get
                Return Me.addressMatchField
            End Get
            Set
                Me.addressMatchField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name follows the property name exactly as written, including the trailing
        ''' underscore. Renaming this property therefore changes the XML element the service
        ''' receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Alias_() As String
            Get
                Return Me.alias_Field
            End Get
            Set
                Me.alias_Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AlternateAuthenticationData() As String
            Get
                Return Me.alternateAuthenticationDataField
            End Get
            Set
                Me.alternateAuthenticationDataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AlternateAuthenticationDate() As String
            Get
                Return Me.alternateAuthenticationDateField
            End Get
            Set
                Me.alternateAuthenticationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AlternateAuthenticationMethod() As String
            Get
                Return Me.alternateAuthenticationMethodField
            End Get
            Set
                Me.alternateAuthenticationMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Amount is text, so the serializer does no number formatting. A caller that builds it
        ''' with a culture using a comma decimal separator would send "12,50" instead of "12.50".
        ''' Format the value invariantly before assigning it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AuthenticationIndicator() As String
            Get
                Return Me.authenticationIndicatorField
            End Get
            Set
                Me.authenticationIndicatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingAddress1() As String
            Get
                Return Me.billingAddress1Field
            End Get
            Set
                Me.billingAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingAddress2() As String
            Get
                Return Me.billingAddress2Field
            End Get
            Set
                Me.billingAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingAddress3() As String
            Get
                Return Me.billingAddress3Field
            End Get
            Set
                Me.billingAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingCity() As String
            Get
                Return Me.billingCityField
            End Get
            Set
                Me.billingCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingCountryCode() As String
            Get
                Return Me.billingCountryCodeField
            End Get
            Set
                Me.billingCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingFirstName() As String
            Get
                Return Me.billingFirstNameField
            End Get
            Set
                Me.billingFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingFullName() As String
            Get
                Return Me.billingFullNameField
            End Get
            Set
                Me.billingFullNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingLastName() As String
            Get
                Return Me.billingLastNameField
            End Get
            Set
                Me.billingLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingPhone() As String
            Get
                Return Me.billingPhoneField
            End Get
            Set
                Me.billingPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingPostalCode() As String
            Get
                Return Me.billingPostalCodeField
            End Get
            Set
                Me.billingPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BillingState() As String
            Get
                Return Me.billingStateField
            End Get
            Set
                Me.billingStateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The header text is stored whole, with no length limit or escaping beyond the standard
        ''' XML character escaping that the serializer applies when writing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BrowserHeader() As String
            Get
                Return Me.browserHeaderField
            End Get
            Set
                Me.browserHeaderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ChallengeIndicator() As String
            Get
                Return Me.challengeIndicatorField
            End Get
            Set
                Me.challengeIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' All five custom slots behave the same way: free text, written as nil when Nothing and as
        ''' an empty element when "". Nothing in this class ties a meaning to any one slot.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Custom_1() As String
            Get
                Return Me.custom_1Field
            End Get
            Set
                Me.custom_1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Custom_2() As String
            Get
                Return Me.custom_2Field
            End Get
            Set
                Me.custom_2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Custom_3() As String
            Get
                Return Me.custom_3Field
            End Get
            Set
                Me.custom_3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Custom_4() As String
            Get
                Return Me.custom_4Field
            End Get
            Set
                Me.custom_4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Custom_5() As String
            Get
                Return Me.custom_5Field
            End Get
            Set
                Me.custom_5Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every other nullable string here, this reference is only carried, not checked.
        ''' Setting it to "" instead of leaving it Nothing changes the output from a nil element to
        ''' an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DFReferenceId() As String
            Get
                Return Me.dFReferenceIdField
            End Get
            Set
                Me.dFReferenceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DeliveryEmail() As String
            Get
                Return Me.deliveryEmailField
            End Get
            Set
                Me.deliveryEmailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DeliveryTimeframe() As String
            Get
                Return Me.deliveryTimeframeField
            End Get
            Set
                Me.deliveryTimeframeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FraudActivity() As String
            Get
                Return Me.fraudActivityField
            End Get
            Set
                Me.fraudActivityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This has the same formatting concern as Amount. The gift card amount is text and is
        ''' written verbatim, so the caller decides the decimal separator and precision.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GiftCardAmount() As String
            Get
                Return Me.giftCardAmountField
            End Get
            Set
                Me.giftCardAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GiftCardCount() As String
            Get
                Return Me.giftCardCountField
            End Get
            Set
                Me.giftCardCountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The currency code is not checked against any list here. Whatever string is assigned,
        ''' including an empty or lower-case one, is written as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GiftCardCurrencyCode() As String
            Get
                Return Me.giftCardCurrencyCodeField
            End Get
            Set
                Me.giftCardCurrencyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HttpAccept() As String
            Get
                Return Me.httpAcceptField
            End Get
            Set
                Me.httpAcceptField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The address is stored as text with no parsing, so both IPv4 and IPv6 forms, or malformed
        ''' text, pass through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IPAddress() As String
            Get
                Return Me.iPAddressField
            End Get
            Set
                Me.iPAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MerchantName() As String
            Get
                Return Me.merchantNameField
            End Get
            Set
                Me.merchantNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MerchantUrl() As String
            Get
                Return Me.merchantUrlField
            End Get
            Set
                Me.merchantUrlField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MobilePhone() As String
            Get
                Return Me.mobilePhoneField
            End Get
            Set
                Me.mobilePhoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order numbers are strings, so leading zeros are kept. For example, "000123" stays
        ''' "000123", which would not be true if the value were numeric.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PaymentAccountAge() As String
            Get
                Return Me.paymentAccountAgeField
            End Get
            Set
                Me.paymentAccountAgeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PaymentAccountIndicator() As String
            Get
                Return Me.paymentAccountIndicatorField
            End Get
            Set
                Me.paymentAccountIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the only property in the class without an XmlElementAttribute, so it uses the
        ''' default mapping. When it is Nothing the element is left out entirely, whereas its
        ''' neighbours emit a nil element. When reading, a message without this element leaves the
        ''' property Nothing.
        ''' </summary>
        Public Property PaymentTicket() As String
            Get
                Return Me.paymentTicketField
            End Get
            Set
                Me.paymentTicketField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PreOrderDate() As String
            Get
                Return Me.preOrderDateField
            End Get
            Set
                Me.preOrderDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PreOrderIndicator() As String
            Get
                Return Me.preOrderIndicatorField
            End Get
            Set
                Me.preOrderIndicatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriorAuthenticationMethod() As String
            Get
                Return Me.priorAuthenticationMethodField
            End Get
            Set
                Me.priorAuthenticationMethodField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriorAuthenticationRef() As String
            Get
                Return Me.priorAuthenticationRefField
            End Get
            Set
                Me.priorAuthenticationRefField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriorAuthenticationTime() As String
            Get
                Return Me.priorAuthenticationTimeField
            End Get
            Set
                Me.priorAuthenticationTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is taken from this property name exactly as spelled. Renaming the
        ''' property changes the XML the service receives, so it must stay aligned with the service
        ''' contract.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PrioriAuthenticationData() As String
            Get
                Return Me.prioriAuthenticationDataField
            End Get
            Set
                Me.prioriAuthenticationDataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProductCode() As String
            Get
                Return Me.productCodeField
            End Get
            Set
                Me.productCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ReorderIndicator() As String
            Get
                Return Me.reorderIndicatorField
            End Get
            Set
                Me.reorderIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The timeout is text with no unit attached and no conversion. For example, "05" and "5"
        ''' reach the service as different strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SdkMaxTimeout() As String
            Get
                Return Me.sdkMaxTimeoutField
            End Get
            Set
                Me.sdkMaxTimeoutField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingAddress1() As String
            Get
                Return Me.shippingAddress1Field
            End Get
            Set
                Me.shippingAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingAddress2() As String
            Get
                Return Me.shippingAddress2Field
            End Get
            Set
                Me.shippingAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingAddress3() As String
            Get
                Return Me.shippingAddress3Field
            End Get
            Set
                Me.shippingAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingAddressUsageDate() As String
            Get
                Return Me.shippingAddressUsageDateField
            End Get
            Set
                Me.shippingAddressUsageDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingAddressUsageIndicator() As String
            Get
                Return Me.shippingAddressUsageIndicatorField
            End Get
            Set
                Me.shippingAddressUsageIndicatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingCity() As String
            Get
                Return Me.shippingCityField
            End Get
            Set
                Me.shippingCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingCountryCode() As String
            Get
                Return Me.shippingCountryCodeField
            End Get
            Set
                Me.shippingCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingMethodIndicator() As String
            Get
                Return Me.shippingMethodIndicatorField
            End Get
            Set
                Me.shippingMethodIndicatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingNameIndicator() As String
            Get
                Return Me.shippingNameIndicatorField
            End Get
            Set
                Me.shippingNameIndicatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingPostalCode() As String
            Get
                Return Me.shippingPostalCodeField
            End Get
            Set
                Me.shippingPostalCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with every property here, the serializer uses this exact spelling as the element
        ''' name. A rename has to be matched on the receiving side.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShippingStae() As String
            Get
                Return Me.shippingStaeField
            End Get
            Set
                Me.shippingStaeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The token is held and written as plain text with no masking or encoding beyond XML
        ''' escaping. Anything that logs the serialized XML will also contain this value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The spelling of this name becomes the element name on the wire, so the property cannot
        ''' be renamed independently of the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TranasctionCountYear() As String
            Get
                Return Me.tranasctionCountYearField
            End Get
            Set
                Me.tranasctionCountYearField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TransactionCountDay() As String
            Get
                Return Me.transactionCountDayField
            End Get
            Set
                Me.transactionCountDayField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The mode is free text with no enumeration behind it, so an unexpected value is only
        ''' rejected, if at all, by the receiving service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TransactionMode() As String
            Get
                Return Me.transactionModeField
            End Get
            Set
                Me.transactionModeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserAgent() As String
            Get
                Return Me.userAgentField
            End Get
            Set
                Me.userAgentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last property in alphabetical order. Like the others, Nothing produces a nil
        ''' element and "" produces an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WorkPhone() As String
            Get
                Return Me.workPhoneField
            End Get
            Set
                Me.workPhoneField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mixes nullable strings with three value-type members: ID, IsSubscriptionMethod and Type.
    ''' Each of those three has a companion Specified flag, because an Integer, Boolean or enum
    ''' cannot be Nothing and so cannot be written as nil. The class uses the same XML namespace and
    ''' attributes as CentinelLookupParameters, and its properties are likewise declared in ordinal
    ''' alphabetical order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Class WSPaymentMethod2
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private cardTypeField As String
        
        Private cityField As String
        
        Private exMonthField As String
        
        Private exYearField As String
        
        Private firstNameField As String
        
        ''' <summary>
        ''' This field starts at 0. Because idFieldSpecified starts as False, a new instance writes
        ''' no ID element until that flag is set.
        ''' </summary>
        Private idField As Integer
        
        Private idFieldSpecified As Boolean
        
        ''' <summary>
        ''' This field starts as False, which is also a meaningful value. The companion flag below
        ''' is what separates "send false" from "send nothing".
        ''' </summary>
        Private isSubscriptionMethodField As Boolean
        
        Private isSubscriptionMethodFieldSpecified As Boolean
        
        Private lastNameField As String
        
        Private maskedAccountField As String
        
        Private middleNameField As String
        
        Private nameField As String
        
        Private paymentTicketField As String
        
        Private stateField As String
        
        Private suffixField As String
        
        Private threeDSBin_NoDisplayOrPermStorageField As String
        
        ''' <summary>
        ''' The field starts at the enum's zero value. It is only written when typeFieldSpecified is
        ''' True.
        ''' </summary>
        Private typeField As PaymentMethodPaymentMethodTypes
        
        Private typeFieldSpecified As Boolean
        
        Private zIPField As String
        
        ''' <summary>
        ''' The address lines, city, state and ZIP are independent strings. Nothing here checks that
        ''' they agree with each other or with the card holder's name fields.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CardType() As String
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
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
        
        ''' <summary>
        ''' The month and year are text, so "7" and "07", or "25" and "2025", are sent exactly as
        ''' assigned. The caller has to match the format the service expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExMonth() As String
            Get
                Return Me.exMonthField
            End Get
            Set
                Me.exMonthField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExYear() As String
            Get
                Return Me.exYearField
            End Get
            Set
                Me.exYearField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' There is no IsNullable here, because an Integer cannot be Nothing. Whether the element
        ''' appears depends on IDSpecified. For example, setting ID to 42 while IDSpecified is still
        ''' False writes no ID element, and the receiver sees no ID at all.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with ID through
        ''' the Specified name suffix, writes ID only when the flag is True, and sets it to True
        ''' when an ID element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' False is also the default value, so setting this to False does nothing on the wire
        ''' unless IsSubscriptionMethodSpecified is True. Set both properties to send an explicit
        ''' false.
        ''' </summary>
        Public Property IsSubscriptionMethod() As Boolean
            Get
                Return Me.isSubscriptionMethodField
            End Get
            Set
                Me.isSubscriptionMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization, this flag is True only if the incoming XML contained the element.
        ''' Callers can use it to tell a real False from a missing value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsSubscriptionMethodSpecified() As Boolean
            Get
                Return Me.isSubscriptionMethodFieldSpecified
            End Get
            Set
                Me.isSubscriptionMethodFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is stored exactly as assigned. No masking is applied in this class, so its
        ''' content depends entirely on what the caller puts in.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MaskedAccount() As String
            Get
                Return Me.maskedAccountField
            End Get
            Set
                Me.maskedAccountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name is separate from FirstName, MiddleName, LastName and Suffix. None of these is built
        ''' from the others, so each one must be set on its own.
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
        ''' As in the lookup parameters class, this property has no element attribute. Nothing is
        ''' therefore omitted instead of being written as nil, which is the reverse of the
        ''' neighbouring string properties.
        ''' </summary>
        Public Property PaymentTicket() As String
            Get
                Return Me.paymentTicketField
            End Get
            Set
                Me.paymentTicketField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is carried like any other nullable string. Nothing here prevents it from being
        ''' stored, displayed or logged once it has been assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ThreeDSBin_NoDisplayOrPermStorage() As String
            Get
                Return Me.threeDSBin_NoDisplayOrPermStorageField
            End Get
            Set
                Me.threeDSBin_NoDisplayOrPermStorageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The enum is written using the XML name of its member. A number cast to the enum that
        ''' matches no defined member makes serialization throw, and the element appears only while
        ''' TypeSpecified is True.
        ''' </summary>
        Public Property Type() As PaymentMethodPaymentMethodTypes
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A freshly built instance has this flag False, so Type is left out even if it was
        ''' assigned. Set both properties together when a payment type must be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TypeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' ZIP is text, so leading zeros and postal codes containing letters are kept intact. An
        ''' empty string is written as an empty element, not as nil.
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
    
    ''' <summary>
    ''' Every member is a value type paired with a Specified flag. A freshly constructed instance
    ''' therefore serializes to an element with no children, and each value appears only after both
    ''' the value and its flag are set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Class clwsCustomerStartEndDates
        
        ''' <summary>
        ''' The two identifiers start at 0 with their flags False. A 0 that is meant to be sent
        ''' needs its flag set just like any other value.
        ''' </summary>
        Private customerCCDatesIDField As Integer
        
        Private customerCCDatesIDFieldSpecified As Boolean
        
        Private customerIDField As Integer
        
        Private customerIDFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' When the flag is False, this value is not written. When reading, it stays 0 unless the
        ''' element is present, in which case the serializer also sets CustomerCCDatesIDSpecified to
        ''' True.
        ''' </summary>
        Public Property CustomerCCDatesID() As Integer
            Get
                Return Me.customerCCDatesIDField
            End Get
            Set
                Me.customerCCDatesIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CustomerCCDatesIDSpecified() As Boolean
            Get
                Return Me.customerCCDatesIDFieldSpecified
            End Get
            Set
                Me.customerCCDatesIDFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A customer ID assigned without CustomerIDSpecified set to True never reaches the XML.
        ''' That makes the flag the usual thing to check when an ID seems to go missing.
        ''' </summary>
        Public Property CustomerID() As Integer
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property
        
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
        ''' The Date is written as an xs:dateTime. Its Kind affects the time-zone part of the text,
        ''' so a local and a UTC value with the same clock reading do not produce the same string.
        ''' The default value is Date.MinValue, which is only sent if EndDateSpecified is set.
        ''' </summary>
        Public Property EndDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check is made that StartDate falls before EndDate, and either date can be sent
        ''' without the other. Any ordering rule belongs to the caller or the service.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last presence flag in the class. When it is False, StartDate is left out
        ''' regardless of its value, and the serializer sets it to True when a StartDate element is
        ''' read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
