' Two response shapes are read from the service by the data contract serializer: one for a
' purchase of debit time and one for a refund. The serializer matches each incoming element to the
' property whose DataMember has the same name. Both classes hold a status string, a message string
' and decimal amounts. Both keep unrecognized elements in ExtensionData, so a response with extra
' fields still deserializes and can be written back out. Option Strict Off permits implicit
' narrowing conversions and late binding, while Option Explicit On still demands that every
' variable be declared.
Option Strict Off
Option Explicit On

' Data contracts of the CSG debit-time service reference that its client returns, in the form
' the proxy generator gives them, with the members the program uses.

Namespace CSGDebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CSGPurchaseDebittimeAPIResponse", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CSGPurchaseDebittimeAPIResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the SerializableAttribute formatters away from the unknown-element
        ''' store; only the data contract serializer fills it, through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On read, the data contract serializer places elements that match no DataMember here, and
        ''' it writes them back on output, so replacing or clearing this value drops those elements.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization of instances that lack this field
        ''' succeed, leaving it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As String
        
        ''' <summary>
        ''' With no Name or Order given, the element name is the property name exactly as written,
        ''' and members are ordered alphabetically, so this contract is read as fee_amount, message,
        ''' status, total_amount. An element arriving out of that order is not matched and lands in
        ''' ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private total_amountField As Decimal
        
        ''' <summary>
        ''' A Decimal cannot be Nothing, so an absent total_amount element reads as 0 and cannot be
        ''' told apart from a genuine zero total.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property total_amount() As Decimal
            Get
                Return Me.total_amountField
            End Get
            Set
                Me.total_amountField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fee_amountField As Decimal
        
        ''' <summary>
        ''' Like total_amount, an absent fee_amount element reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fee_amount() As Decimal
            Get
                Return Me.fee_amountField
            End Get
            Set
                Me.fee_amountField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CSGRefundDebittimeAPIResponse", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CSGRefundDebittimeAPIResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Same role as in the purchase response: kept out of formatter serialization and filled
        ''' only through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' status and message share names with the purchase response but belong to a separate
        ''' contract, so a change to one class does not carry over to the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private amount_refundedField As Decimal
        
        ''' <summary>
        ''' Alphabetical ordering puts amount_refunded first in this contract, ahead of fee_amount,
        ''' message, status and total_amount. Renaming any property changes both its element name
        ''' and that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property amount_refunded() As Decimal
            Get
                Return Me.amount_refundedField
            End Get
            Set
                Me.amount_refundedField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fee_amountField As Decimal
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fee_amount() As Decimal
            Get
                Return Me.fee_amountField
            End Get
            Set
                Me.fee_amountField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private total_amountField As Decimal
        
        ''' <summary>
        ''' total_amount is declared last here, but members are ranked by name, not by declaration
        ''' position, so moving this property does not change the element order the serializer
        ''' expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property total_amount() As Decimal
            Get
                Return Me.total_amountField
            End Get
            Set
                Me.total_amountField = value
            End Set
        End Property
    End Class
End Namespace
