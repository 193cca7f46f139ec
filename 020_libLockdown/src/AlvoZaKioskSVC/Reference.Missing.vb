' Defines data contract types exchanged with a web service: a UserDetails record with two enums, a
' wsSaveRemoteTransactionV1Response carrying a result code, and the EnumsCCResponseCodes enum.
' DataContractSerializer matches each class and enum by the Name and Namespace in its contract
' attribute, not by the VB name. Renaming a VB type therefore keeps the match, but changing a
' contract Name breaks it. Each class implements IExtensibleDataObject, so elements received
' without a matching property are kept in ExtensionData and written out again when the object is
' serialized.
Option Strict Off
Option Explicit On

' Data contracts of the AlvoZaKioskSVC service reference that its client and the KnownType lists
' of its pieces name, in the form the proxy generator gives them. Nothing in the program reads
' their members beyond passing them through, so they carry the members their names imply.

Namespace AlvoZaKioskSVC
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserDetails", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Partial Public Class UserDetails
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization under
        ''' SerializableAttribute; only the data contract serializer fills this field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of data that lacks this field leave it at
        ''' Unknown (0) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntityGroupField As UserDetails.EntityGroupEnum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FacilityUserSubGroupField As UserDetails.FacilityUserSubGroupEnum
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired is not set, so a message missing this element leaves the field at its
        ''' default, Unknown.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityGroup() As UserDetails.EntityGroupEnum
            Get
                Return Me.EntityGroupField
            End Get
            Set
                Me.EntityGroupField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FacilityUserSubGroup() As UserDetails.FacilityUserSubGroupEnum
            Get
                Return Me.FacilityUserSubGroupField
            End Get
            Set
                Me.FacilityUserSubGroupField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The contract name keeps the nested form UserDetails.EntityGroupEnum, which the
        ''' serializer must match exactly.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="UserDetails.EntityGroupEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum EntityGroupEnum As Integer
            
            ''' <summary>
            ''' Unknown is the only member, so any other value received for this enum makes
            ''' deserialization fail.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Unknown = 0
        End Enum
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="UserDetails.FacilityUserSubGroupEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum FacilityUserSubGroupEnum As Integer
            
            ''' <summary>
            ''' As with EntityGroupEnum, Unknown is the only value that can be received.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Unknown = 0
        End Enum
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionV1Response", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Partial Public Class wsSaveRemoteTransactionV1Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultCodeField As wsSaveRemoteTransactionV1Response.ResultCodes
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultCode() As wsSaveRemoteTransactionV1Response.ResultCodes
            Get
                Return Me.ResultCodeField
            End Get
            Set
                Me.ResultCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Success is 0, so a response missing ResultCode deserializes as Success, because the
        ''' field keeps its default.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionV1Response.ResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResultCodes As Integer
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' The dotted contract name Enums.CCResponseCodes maps onto the flat VB name
    ''' EnumsCCResponseCodes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Enums.CCResponseCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Enum EnumsCCResponseCodes As Integer
        
        ''' <summary>
        ''' NoResponse is 0, so it is the value of any unset field of this type.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        NoResponse = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TransactionApproved = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TransactionDeclined = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProcessingError = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        HeldForReview = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        HoldSuccessful = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        HoldReleaseRequested = 6
        
        ''' <summary>
        ''' The values run 0 through 7 with no gaps; a number outside that range received from the
        ''' service makes deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        HoldReleaseError = 7
    End Enum
End Namespace
