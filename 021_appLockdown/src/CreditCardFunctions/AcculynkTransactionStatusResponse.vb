' Carries the full record returned by a transaction status query as a plain data object that
' XmlSerializer reads from and writes to XML. Every property only reads or writes its private
' field. Each of the fourteen value-type members is paired with an XmlIgnore'd Specified flag,
' which the serializer sets when the element is present and which controls whether the member is
' written. These members hold amounts as Decimal, keys and references as Integer, timestamps as
' Date and flags as Boolean. All string members are nullable elements except HostReference.
' Properties are declared in ordinal name order, and new members should keep that order.
Namespace CreditCardFunctions
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="Acculynk.TransactionStatusResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/libSecureService")> _
Partial Public Class AcculynkTransactionStatusResponse

    Private aVSResponseField As String

    Private accountNumberField As String

    Private accountTYpeField As String

    Private approvalCodeField As String

    Private authAmountField As Decimal

    Private authAmountFieldSpecified As Boolean

    Private cVVResponseField As String

    Private cardTypeField As String

    Private customerIDField As String

    Private expirationField As String

    Private hostReferenceField As String

    Private invoiceIDField As Integer

    Private invoiceIDFieldSpecified As Boolean

    Private lastUpdateField As Date

    Private lastUpdateFieldSpecified As Boolean

    Private merchantKeyField As Integer

    Private merchantKeyFieldSpecified As Boolean

    Private nameOnCardField As String

    Private origPNRefField As Integer

    Private origPNRefFieldSpecified As Boolean

    Private pNRefField As Integer

    Private pNRefFieldSpecified As Boolean

    Private pRocessorIDField As String

    Private recordFoundField As Boolean

    Private recordFoundFieldSpecified As Boolean

    Private resellerKeyField As Integer

    Private resellerKeyFieldSpecified As Boolean

    Private resultField As Boolean

    Private resultFieldSpecified As Boolean

    Private resultCodeField As String

    Private resultMessageField As String

    Private settleDateField As Date

    Private settleDateFieldSpecified As Boolean

    Private settleFlagField As Boolean

    Private settleFlagFieldSpecified As Boolean

    Private settleKeyField As String

    Private totalAmountField As Decimal

    Private totalAmountFieldSpecified As Boolean

    Private transDateField As Date

    Private transDateFieldSpecified As Boolean

    Private transTypeField As String

    Private transactionIPField As String

    Private transactionUserNameField As String

    Private voidFlagField As Boolean

    Private voidFlagFieldSpecified As Boolean

    Private zIPField As String

    ''' <summary>
    ''' AVSResponse comes before AccountNumber because ordinal order puts uppercase V ahead of
    ''' lowercase c. The spelling here (and in CVVResponse) differs from the authorize reply's
    ''' AvsResponse and CvvResponse, and each must match its own element name exactly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AVSResponse() As String
        Get
            Return Me.aVSResponseField
        End Get
        Set(value As String)
            Me.aVSResponseField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(value As String)
            Me.accountNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' The odd capitalization is part of the element name this property binds to, because matching
    ''' is case-sensitive. Changing it to AccountType, or PRocessorID to ProcessorID, would leave
    ''' the property Nothing after every read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AccountTYpe() As String
        Get
            Return Me.accountTYpeField
        End Get
        Set(value As String)
            Me.accountTYpeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ApprovalCode() As String
        Get
            Return Me.approvalCodeField
        End Get
        Set(value As String)
            Me.approvalCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' This is a Decimal, unlike the Integer amount in the authorize reply, so a fractional element
    ''' such as 12.50 reads in exactly as 12.50.
    ''' </summary>
    Public Property AuthAmount() As Decimal
        Get
            Return Me.authAmountField
        End Get
        Set(value As Decimal)
            Me.authAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' Like every Specified flag in this class, XmlSerializer sets this True when the matching
    ''' element is read, and the amount is written only while it is True. A missing element leaves
    ''' AuthAmount at 0 with this flag False. A caller that sets AuthAmount must also set this flag,
    ''' or the value is dropped on output.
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
    Public Property CVVResponse() As String
        Get
            Return Me.cVVResponseField
        End Get
        Set(value As String)
            Me.cVVResponseField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CardType() As String
        Get
            Return Me.cardTypeField
        End Get
        Set(value As String)
            Me.cardTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CustomerID() As String
        Get
            Return Me.customerIDField
        End Get
        Set(value As String)
            Me.customerIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Expiration() As String
        Get
            Return Me.expirationField
        End Get
        Set(value As String)
            Me.expirationField = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only string here with no IsNullable setting, so a Nothing value is written by
    ''' omitting the element, not as an xsi:nil element.
    ''' </summary>
    Public Property HostReference() As String
        Get
            Return Me.hostReferenceField
        End Get
        Set(value As String)
            Me.hostReferenceField = value
        End Set
    End Property

    ''' <summary>
    ''' This is an Integer, like MerchantKey, OrigPNRef, PNRef and ResellerKey. Element text outside
    ''' the Int32 range, such as 3000000000, fails to parse and stops deserialization instead of
    ''' being truncated.
    ''' </summary>
    Public Property InvoiceID() As Integer
        Get
            Return Me.invoiceIDField
        End Get
        Set(value As Integer)
            Me.invoiceIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property InvoiceIDSpecified() As Boolean
        Get
            Return Me.invoiceIDFieldSpecified
        End Get
        Set(value As Boolean)
            Me.invoiceIDFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' When the element is missing, this stays at the Date type's default value and
    ''' LastUpdateSpecified stays False. Check the flag instead of comparing against a sentinel
    ''' date. The same holds for SettleDate and TransDate.
    ''' </summary>
    Public Property LastUpdate() As Date
        Get
            Return Me.lastUpdateField
        End Get
        Set(value As Date)
            Me.lastUpdateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LastUpdateSpecified() As Boolean
        Get
            Return Me.lastUpdateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lastUpdateFieldSpecified = value
        End Set
    End Property

    Public Property MerchantKey() As Integer
        Get
            Return Me.merchantKeyField
        End Get
        Set(value As Integer)
            Me.merchantKeyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MerchantKeySpecified() As Boolean
        Get
            Return Me.merchantKeyFieldSpecified
        End Get
        Set(value As Boolean)
            Me.merchantKeyFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property NameOnCard() As String
        Get
            Return Me.nameOnCardField
        End Get
        Set(value As String)
            Me.nameOnCardField = value
        End Set
    End Property

    ''' <summary>
    ''' OrigPNRefSpecified is independent of PNRefSpecified, so a reply can carry one reference
    ''' without the other. Read each value against its own flag.
    ''' </summary>
    Public Property OrigPNRef() As Integer
        Get
            Return Me.origPNRefField
        End Get
        Set(value As Integer)
            Me.origPNRefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OrigPNRefSpecified() As Boolean
        Get
            Return Me.origPNRefFieldSpecified
        End Get
        Set(value As Boolean)
            Me.origPNRefFieldSpecified = value
        End Set
    End Property

    Public Property PNRef() As Integer
        Get
            Return Me.pNRefField
        End Get
        Set(value As Integer)
            Me.pNRefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PNRefSpecified() As Boolean
        Get
            Return Me.pNRefFieldSpecified
        End Get
        Set(value As Boolean)
            Me.pNRefFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property PRocessorID() As String
        Get
            Return Me.pRocessorIDField
        End Get
        Set(value As String)
            Me.pRocessorIDField = value
        End Set
    End Property

    ''' <summary>
    ''' An absent element reads as False, which looks the same as a reply stating that no record
    ''' exists. Only RecordFoundSpecified separates the two cases.
    ''' </summary>
    Public Property RecordFound() As Boolean
        Get
            Return Me.recordFoundField
        End Get
        Set(value As Boolean)
            Me.recordFoundField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RecordFoundSpecified() As Boolean
        Get
            Return Me.recordFoundFieldSpecified
        End Get
        Set(value As Boolean)
            Me.recordFoundFieldSpecified = value
        End Set
    End Property

    Public Property ResellerKey() As Integer
        Get
            Return Me.resellerKeyField
        End Get
        Set(value As Integer)
            Me.resellerKeyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ResellerKeySpecified() As Boolean
        Get
            Return Me.resellerKeyFieldSpecified
        End Get
        Set(value As Boolean)
            Me.resellerKeyFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Result is a Boolean, while ResultCode and ResultMessage are strings passed through
    ''' untouched. Nothing in this class ties the three together, so reading one says nothing about
    ''' whether the others arrived.
    ''' </summary>
    Public Property Result() As Boolean
        Get
            Return Me.resultField
        End Get
        Set(value As Boolean)
            Me.resultField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ResultSpecified() As Boolean
        Get
            Return Me.resultFieldSpecified
        End Get
        Set(value As Boolean)
            Me.resultFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ResultCode() As String
        Get
            Return Me.resultCodeField
        End Get
        Set(value As String)
            Me.resultCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ResultMessage() As String
        Get
            Return Me.resultMessageField
        End Get
        Set(value As String)
            Me.resultMessageField = value
        End Set
    End Property

    ''' <summary>
    ''' A SettleDate left at the default value with SettleDateSpecified False means the element was
    ''' absent. It does not stand for any real settlement moment.
    ''' </summary>
    Public Property SettleDate() As Date
        Get
            Return Me.settleDateField
        End Get
        Set(value As Date)
            Me.settleDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SettleDateSpecified() As Boolean
        Get
            Return Me.settleDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.settleDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' As with VoidFlag, an absent element reads False; only the matching Specified flag shows
    ''' whether the reply actually stated the flag.
    ''' </summary>
    Public Property SettleFlag() As Boolean
        Get
            Return Me.settleFlagField
        End Get
        Set(value As Boolean)
            Me.settleFlagField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SettleFlagSpecified() As Boolean
        Get
            Return Me.settleFlagFieldSpecified
        End Get
        Set(value As Boolean)
            Me.settleFlagFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property SettleKey() As String
        Get
            Return Me.settleKeyField
        End Get
        Set(value As String)
            Me.settleKeyField = value
        End Set
    End Property

    ''' <summary>
    ''' TotalAmount is held separately from AuthAmount and has its own Specified flag. Nothing in
    ''' this class derives one amount from the other or checks that they agree.
    ''' </summary>
    Public Property TotalAmount() As Decimal
        Get
            Return Me.totalAmountField
        End Get
        Set(value As Decimal)
            Me.totalAmountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TotalAmountSpecified() As Boolean
        Get
            Return Me.totalAmountFieldSpecified
        End Get
        Set(value As Boolean)
            Me.totalAmountFieldSpecified = value
        End Set
    End Property

    Public Property TransDate() As Date
        Get
            Return Me.transDateField
        End Get
        Set(value As Date)
            Me.transDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TransDateSpecified() As Boolean
        Get
            Return Me.transDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.transDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransType() As String
        Get
            Return Me.transTypeField
        End Get
        Set(value As String)
            Me.transTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionIP() As String
        Get
            Return Me.transactionIPField
        End Get
        Set(value As String)
            Me.transactionIPField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property TransactionUserName() As String
        Get
            Return Me.transactionUserNameField
        End Get
        Set(value As String)
            Me.transactionUserNameField = value
        End Set
    End Property

    ''' <summary>
    ''' VoidFlag and SettleFlag are stored independently, and this class does not check any
    ''' combination of the two.
    ''' </summary>
    Public Property VoidFlag() As Boolean
        Get
            Return Me.voidFlagField
        End Get
        Set(value As Boolean)
            Me.voidFlagField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VoidFlagSpecified() As Boolean
        Get
            Return Me.voidFlagFieldSpecified
        End Get
        Set(value As Boolean)
            Me.voidFlagFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' This is kept as a String, so a value with a leading zero such as 01234 keeps all five
    ''' characters, and any extra characters pass through unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ZIP() As String
        Get
            Return Me.zIPField
        End Get
        Set(value As String)
            Me.zIPField = value
        End Set
    End Property
End Class
End Namespace
