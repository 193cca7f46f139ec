' Defines data-contract classes that DataContractSerializer maps to and from service messages for
' PIN debit purchases and resident records. TALSALIABaseTransactionResponse carries a status code
' plus optional message and error text. Its KnownType attributes let a response declared as the
' base type arrive as either the failure subclass or the success subclass. The success subclass
' adds purchase, money and identifier members and can nest a failure response. Each class keeps
' incoming members it does not declare in ExtensionData so they survive a round trip. Each
' data-member setter raises PropertyChanged only when the new value is not the stored one:
' reference identity is used for strings and the nested response, and Equals for value types.
Namespace TALSALIADebitTimeProxy

  ''' <summary>
  ''' The KnownType entries let the serializer turn a payload tagged with either subclass contract
  ''' name into that subclass; a further subclass returned through this base type needs its own
  ''' entry here.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseTransactionResponse", [Namespace]:="http://tempuri.org/"), _
   System.Serializable(), _
   System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAPurchasePINDebitFailureResponse)), _
   System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAPurchasePINDebitResponse))> _
  Public Class TALSALIABaseTransactionResponse
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps binary Serializable formatting from writing the extension data, which
    ''' exists only for data-contract round trips.
    ''' </summary>
    <System.NonSerializedAttribute()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a binary-serialized payload that lacks this field still deserialize;
    ''' statusCodeField carries no such mark.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private messageField As String

    Private statusCodeField As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private error_messageField As String

    ''' <summary>
    ''' The serializer fills this on read and writes its contents back on write, so replacing or
    ''' clearing it drops the unrecognised members it held.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False)> _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
      Get
        Return Me.extensionDataField
      End Get
      Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
        Me.extensionDataField = value
      End Set
    End Property

    ''' <summary>
    ''' EmitDefaultValue:=False leaves the element out entirely when message is Nothing, so a reader
    ''' sees the member as absent rather than empty.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
    Public Property message() As String
      Get
        Return Me.messageField
      End Get
      Set(ByVal value As String)
        ' Because ReferenceEquals is used, a different string instance with the same text still
        ' counts as a change and raises the event, while assigning Nothing over Nothing raises
        ' nothing.
        If (Not (Object.ReferenceEquals(Me.messageField, value) = True)) Then
          Me.messageField = value
          Me.RaisePropertyChanged("message")
        End If
      End Set
    End Property

    ''' <summary>
    ''' IsRequired makes deserialization fail when statusCode is missing from the incoming message,
    ''' and the value is always written, even when it equals the enum's default.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
    Public Property statusCode() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes
      Get
        Return Me.statusCodeField
      End Get
      Set(ByVal value As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes)
        ' Equals on the enum compares underlying values, so setting the same code again raises no
        ' event.
        If (Me.statusCodeField.Equals(value) <> True) Then
          Me.statusCodeField = value
          Me.RaisePropertyChanged("statusCode")
        End If
      End Set
    End Property

    ''' <summary>
    ''' Members without an Order are written first in alphabetical order, so on the wire message and
    ''' statusCode precede error_message at Order 2.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
    Public Property error_message() As String
      Get
        Return Me.error_messageField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.error_messageField, value) = True)) Then
          Me.error_messageField = value
          Me.RaisePropertyChanged("error_message")
        End If
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the event on the calling thread with the property name as text; when no handler is
    ''' attached, RaiseEvent does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  ''' <summary>
  ''' Adds no members, so a failure differs from the base only by its contract name and carries just
  ''' the status code, message and error text.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAPurchasePINDebitFailureResponse", [Namespace]:="http://tempuri.org/"), _
   System.Serializable()> _
  Public Class TALSALIAPurchasePINDebitFailureResponse
    Inherits libLockdown.TALSALIADebitTimeProxy.TALSALIABaseTransactionResponse
  End Class

  ''' <summary>
  ''' Base-class members are serialized before derived ones, so the wire order is message,
  ''' statusCode and error_message, then id and inmateName (no Order, alphabetical), then the
  ''' members numbered 2 to 20 below.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAPurchasePINDebitResponse", [Namespace]:="http://tempuri.org/"), _
   System.Serializable()> _
  Public Class TALSALIAPurchasePINDebitResponse
    Inherits libLockdown.TALSALIADebitTimeProxy.TALSALIABaseTransactionResponse

    Private idField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private inmateNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private inmateAgeDateField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private inmateUniqueIdField As String

    ''' <summary>
    ''' transId, user_Id and purchaseDate are required value types, so they are always written, and
    ''' an unset purchaseDate reads as DateTime.MinValue.
    ''' </summary>
    Private transIdField As System.Guid

    Private user_IdField As System.Guid

    Private purchaseDateField As System.DateTime

    Private outlet_IdField As Integer

    Private facility_IdField As Integer

    Private paymentType_IdField As Integer

    Private billCountField As Integer

    Private productCatalog_IdField As Integer

    Private product_idField As Integer

    Private transStatus_idField As Integer

    Private amountField As Double

    Private feesField As Double

    Private totalField As Double

    Private paidField As Boolean

    Private fulfilledField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private customer_transaction_idField As String

    ''' <summary>
    ''' The failure response nests inside the success type as an optional member and is left out of
    ''' the message when Nothing, so a caller reading it must allow for Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FailureResponseField As libLockdown.TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitFailureResponse

    ''' <summary>
    ''' A message without id fails to deserialize because the member is required.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
    Public Property id() As Integer
      Get
        Return Me.idField
      End Get
      Set(ByVal value As Integer)
        If (Me.idField.Equals(value) <> true) Then
          Me.idField = value
          Me.RaisePropertyChanged("id")
        End If
      End Set
    End Property

    ''' <summary>
    ''' inmateName is left out when Nothing; its text passes through unchanged and is not parsed.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)> _
    Public Property inmateName() As String
      Get
        Return Me.inmateNameField
      End Get
      Set(ByVal value As String)
        If (Object.ReferenceEquals(Me.inmateNameField, value) <> true) Then
          Me.inmateNameField = value
          Me.RaisePropertyChanged("inmateName")
        End If
      End Set
    End Property

    ''' <summary>
    ''' inmateAgeDate is a String, not a Date, so its format is whatever the service sends and no
    ''' conversion happens here.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)> _
    Public Property inmateAgeDate() As String
      Get
        Return Me.inmateAgeDateField
      End Get
      Set(ByVal value As String)
        If (Object.ReferenceEquals(Me.inmateAgeDateField, value) <> true) Then
          Me.inmateAgeDateField = value
          Me.RaisePropertyChanged("inmateAgeDate")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)> _
    Public Property inmateUniqueId() As String
      Get
        Return Me.inmateUniqueIdField
      End Get
      Set(ByVal value As String)
        If (Object.ReferenceEquals(Me.inmateUniqueIdField, value) <> true) Then
          Me.inmateUniqueIdField = value
          Me.RaisePropertyChanged("inmateUniqueId")
        End If
      End Set
    End Property

    ''' <summary>
    ''' The Guid setter compares by value through Equals, so assigning an equal Guid built
    ''' separately raises no event.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)> _
    Public Property transId() As System.Guid
      Get
        Return Me.transIdField
      End Get
      Set(ByVal value As System.Guid)
        If (Me.transIdField.Equals(value) <> true) Then
          Me.transIdField = value
          Me.RaisePropertyChanged("transId")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
    Public Property user_Id() As System.Guid
      Get
        Return Me.user_IdField
      End Get
      Set(ByVal value As System.Guid)
        If (Me.user_IdField.Equals(value) <> true) Then
          Me.user_IdField = value
          Me.RaisePropertyChanged("user_Id")
        End If
      End Set
    End Property

    ''' <summary>
    ''' DateTime.Equals compares ticks only, so two values with the same ticks but different Kind
    ''' count as equal and raise no event.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
    Public Property purchaseDate() As System.DateTime
      Get
        Return Me.purchaseDateField
      End Get
      Set(ByVal value As System.DateTime)
        If (Me.purchaseDateField.Equals(value) <> true) Then
          Me.purchaseDateField = value
          Me.RaisePropertyChanged("purchaseDate")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
    Public Property outlet_Id() As Integer
      Get
        Return Me.outlet_IdField
      End Get
      Set(ByVal value As Integer)
        If (Me.outlet_IdField.Equals(value) <> true) Then
          Me.outlet_IdField = value
          Me.RaisePropertyChanged("outlet_Id")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)> _
    Public Property facility_Id() As Integer
      Get
        Return Me.facility_IdField
      End Get
      Set(ByVal value As Integer)
        If (Me.facility_IdField.Equals(value) <> true) Then
          Me.facility_IdField = value
          Me.RaisePropertyChanged("facility_Id")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)> _
    Public Property paymentType_Id() As Integer
      Get
        Return Me.paymentType_IdField
      End Get
      Set(ByVal value As Integer)
        If (Me.paymentType_IdField.Equals(value) <> true) Then
          Me.paymentType_IdField = value
          Me.RaisePropertyChanged("paymentType_Id")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)> _
    Public Property billCount() As Integer
      Get
        Return Me.billCountField
      End Get
      Set(ByVal value As Integer)
        If (Me.billCountField.Equals(value) <> true) Then
          Me.billCountField = value
          Me.RaisePropertyChanged("billCount")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)> _
    Public Property productCatalog_Id() As Integer
      Get
        Return Me.productCatalog_IdField
      End Get
      Set(ByVal value As Integer)
        If (Me.productCatalog_IdField.Equals(value) <> true) Then
          Me.productCatalog_IdField = value
          Me.RaisePropertyChanged("productCatalog_Id")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)> _
    Public Property product_id() As Integer
      Get
        Return Me.product_idField
      End Get
      Set(ByVal value As Integer)
        If (Me.product_idField.Equals(value) <> true) Then
          Me.product_idField = value
          Me.RaisePropertyChanged("product_id")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)> _
    Public Property transStatus_id() As Integer
      Get
        Return Me.transStatus_idField
      End Get
      Set(ByVal value As Integer)
        If (Me.transStatus_idField.Equals(value) <> true) Then
          Me.transStatus_idField = value
          Me.RaisePropertyChanged("transStatus_id")
        End If
      End Set
    End Property

    ''' <summary>
    ''' Double.Equals treats NaN as equal to NaN, so setting NaN twice raises only once, while
    ''' values that differ only by floating-point noise, such as 0.1+0.2 versus 0.3, count as a
    ''' change.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)> _
    Public Property amount() As Double
      Get
        Return Me.amountField
      End Get
      Set(ByVal value As Double)
        If (Me.amountField.Equals(value) <> true) Then
          Me.amountField = value
          Me.RaisePropertyChanged("amount")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)> _
    Public Property fees() As Double
      Get
        Return Me.feesField
      End Get
      Set(ByVal value As Double)
        If (Me.feesField.Equals(value) <> true) Then
          Me.feesField = value
          Me.RaisePropertyChanged("fees")
        End If
      End Set
    End Property

    ''' <summary>
    ''' total is stored exactly as received and is not computed here from amount and fees.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)> _
    Public Property total() As Double
      Get
        Return Me.totalField
      End Get
      Set(ByVal value As Double)
        If (Me.totalField.Equals(value) <> true) Then
          Me.totalField = value
          Me.RaisePropertyChanged("total")
        End If
      End Set
    End Property

    ''' <summary>
    ''' Because paid is required, False is written explicitly rather than omitted.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)> _
    Public Property paid() As Boolean
      Get
        Return Me.paidField
      End Get
      Set(ByVal value As Boolean)
        If (Me.paidField.Equals(value) <> true) Then
          Me.paidField = value
          Me.RaisePropertyChanged("paid")
        End If
      End Set
    End Property

    ''' <summary>
    ''' fulfilled is an Integer and not a Boolean, so any integer the service sends is kept as is.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)> _
    Public Property fulfilled() As Integer
      Get
        Return Me.fulfilledField
      End Get
      Set(ByVal value As Integer)
        If (Me.fulfilledField.Equals(value) <> true) Then
          Me.fulfilledField = value
          Me.RaisePropertyChanged("fulfilled")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)> _
    Public Property customer_transaction_id() As String
      Get
        Return Me.customer_transaction_idField
      End Get
      Set(ByVal value As String)
        If (Object.ReferenceEquals(Me.customer_transaction_idField, value) <> true) Then
          Me.customer_transaction_idField = value
          Me.RaisePropertyChanged("customer_transaction_id")
        End If
      End Set
    End Property

    ''' <summary>
    ''' A new instance that holds the same data still raises the event, since only reference
    ''' identity is compared.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)> _
    Public Property FailureResponse() As libLockdown.TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitFailureResponse
      Get
        Return Me.FailureResponseField
      End Get
      Set(ByVal value As libLockdown.TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitFailureResponse)
        If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
          Me.FailureResponseField = value
          Me.RaisePropertyChanged("FailureResponse")
        End If
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Shares no base class with the transaction responses and repeats the same ExtensionData and
  ''' change-notification pattern; the wire order is FirstName and MiddleName (no Order,
  ''' alphabetical), then LastName through Location at Orders 2 to 8.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResident", [Namespace]:="http://tempuri.org/"), _
   System.Serializable()> _
  Public Class TALSALIAResident
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FirstNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private MiddleNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LastNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ResidentIDStringField As String

    ''' <summary>
    ''' Birthday and BookInDate are required dates, so they are always present in the message and
    ''' read as DateTime.MinValue when unset.
    ''' </summary>
    Private BirthdayField As Date

    Private IsActiveField As Boolean

    ''' <summary>
    ''' Held as an Integer, so leading zeros of a numeric code are not kept: 0042 is stored as 42.
    ''' </summary>
    Private PhonePasswordField As Integer

    Private BookInDateField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LocationField As String

    <Global.System.ComponentModel.BrowsableAttribute(False)> _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
      Get
        Return Me.extensionDataField
      End Get
      Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
        Me.extensionDataField = value
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
    Public Property FirstName() As String
      Get
        Return Me.FirstNameField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.FirstNameField, value) = True)) Then
          Me.FirstNameField = value
          Me.RaisePropertyChanged("FirstName")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
    Public Property MiddleName() As String
      Get
        Return Me.MiddleNameField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.MiddleNameField, value) = True)) Then
          Me.MiddleNameField = value
          Me.RaisePropertyChanged("MiddleName")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
    Public Property LastName() As String
      Get
        Return Me.LastNameField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.LastNameField, value) = True)) Then
          Me.LastNameField = value
          Me.RaisePropertyChanged("LastName")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)> _
    Public Property ResidentIDString() As String
      Get
        Return Me.ResidentIDStringField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.ResidentIDStringField, value) = True)) Then
          Me.ResidentIDStringField = value
          Me.RaisePropertyChanged("ResidentIDString")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)> _
    Public Property Birthday() As Date
      Get
        Return Me.BirthdayField
      End Get
      Set(ByVal value As Date)
        If (Me.BirthdayField.Equals(value) <> True) Then
          Me.BirthdayField = value
          Me.RaisePropertyChanged("Birthday")
        End If
      End Set
    End Property

    ''' <summary>
    ''' IsActive is required, so False is sent explicitly instead of being dropped.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)> _
    Public Property IsActive() As Boolean
      Get
        Return Me.IsActiveField
      End Get
      Set(ByVal value As Boolean)
        If (Me.IsActiveField.Equals(value) <> True) Then
          Me.IsActiveField = value
          Me.RaisePropertyChanged("IsActive")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)> _
    Public Property PhonePassword() As Integer
      Get
        Return Me.PhonePasswordField
      End Get
      Set(ByVal value As Integer)
        If (Me.PhonePasswordField.Equals(value) <> True) Then
          Me.PhonePasswordField = value
          Me.RaisePropertyChanged("PhonePassword")
        End If
      End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)> _
    Public Property BookInDate() As Date
      Get
        Return Me.BookInDateField
      End Get
      Set(ByVal value As Date)
        If (Me.BookInDateField.Equals(value) <> True) Then
          Me.BookInDateField = value
          Me.RaisePropertyChanged("BookInDate")
        End If
      End Set
    End Property

    ''' <summary>
    ''' Location is optional and omitted when Nothing; setting it to a new string with the same text
    ''' still raises PropertyChanged.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=8)> _
    Public Property Location() As String
      Get
        Return Me.LocationField
      End Get
      Set(ByVal value As String)
        If (Not (Object.ReferenceEquals(Me.LocationField, value) = True)) Then
          Me.LocationField = value
          Me.RaisePropertyChanged("Location")
        End If
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The same name-string pattern as the base response; a renamed property must also change its
    ''' literal here, or listeners see the old name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

End Namespace
