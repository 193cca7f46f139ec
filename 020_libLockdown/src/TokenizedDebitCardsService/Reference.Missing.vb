' Defines the two data contracts used by the card load operations. The request carries a
' transaction id, an amount, a card name, a booking number and the resident's identity and
' address. The response reports success, an amount string and an error message.
' DataContractSerializer maps each property by its member name within the contract namespace. Each
' class keeps incoming members it does not declare in ExtensionData, so a read-then-write round
' trip keeps fields the service adds. The properties only store and return their fields, with no
' checks.
Option Strict Off
Option Explicit On

' Data contracts of the TokenizedDebitCards service reference that its client sends and
' returns, in the form the proxy generator gives them, with the members the program uses.

Namespace TokenizedDebitCardsService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.LoadRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ITokenizedDebitCardsLoadRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps this bag out of binary serialization, which SerializableAttribute
        ''' enables. The data contract serializer fills it through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Filled during deserialization with elements this class does not declare, and written
        ''' back out when the same object is serialized again.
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
        ''' OptionalField lets a binary stream written without this member still deserialize,
        ''' leaving the value at zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LockdownTransactionIDField As Long
        
        ''' <summary>
        ''' DataMember leaves EmitDefaultValue on, so an id that was never set is still sent, as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LockdownTransactionID() As Long
            Get
                Return Me.LockdownTransactionIDField
            End Get
            Set
                Me.LockdownTransactionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount travels as text, so its number format is whatever the caller writes. Nothing
        ''' here parses or checks it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As String
            Get
                Return Me.AmountField
            End Get
            Set
                Me.AmountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every string member here, a Nothing value is written as a nil element instead of
        ''' being omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProxyCardNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProxyCardName() As String
            Get
                Return Me.ProxyCardNameField
            End Get
            Set
                Me.ProxyCardNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string with no format rules, passed through as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BookingNumberField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BookingNumber() As String
            Get
                Return Me.BookingNumberField
            End Get
            Set
                Me.BookingNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as String, so nothing on this side enforces a GUID format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentGUIDField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentGUID() As String
            Get
                Return Me.ResidentGUIDField
            End Get
            Set
                Me.ResidentGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three name parts below are sent as separate members. None is required by the class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                Me.FirstNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MiddleName() As String
            Get
                Return Me.MiddleNameField
            End Get
            Set
                Me.MiddleNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                Me.LastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so an unset birth date is sent as the type's default minimum
        ''' value, not omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateOfBirthField As Date
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Return Me.DateOfBirthField
            End Get
            Set
                Me.DateOfBirthField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The address members below are plain strings. The class checks none of their content or
        ''' length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Address1Field As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address1() As String
            Get
                Return Me.Address1Field
            End Get
            Set
                Me.Address1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                Me.CityField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                Me.StateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text, so leading zeros in the value are sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Zip() As String
            Get
                Return Me.ZipField
            End Get
            Set
                Me.ZipField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carried as text with no format check. A Nothing value is written as a nil element,
        ''' because EmitDefaultValue is left on.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSNField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SSN() As String
            Get
                Return Me.SSNField
            End Get
            Set
                Me.SSNField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.ActivateAndLoadResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ITokenizedDebitCardsActivateAndLoadResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Same role as in the request class: it keeps unknown reply members out of binary
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds reply elements this class does not declare, so they are kept if the object is
        ''' serialized again.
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
        ''' Defaults to False, so a reply missing this member reads as a failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                Me.SuccessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The reply amount is text, not a number. Callers convert it themselves when they need the
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountStringField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AmountString() As String
            Get
                Return Me.AmountStringField
            End Get
            Set
                Me.AmountStringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here ties this to Success, so a reply may carry both, or neither, and callers
        ''' decide which one to trust.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                Me.ErrorMessageField = value
            End Set
        End Property
    End Class
End Namespace
