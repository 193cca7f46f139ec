' Declares two data contracts that DataContractSerializer reads and writes: a person record with
' an identifier and three name parts, and a list type whose items go on the wire under a fixed
' item name. The record also carries the Serializable attribute, so the runtime formatters can
' serialize it field by field as well as through its data contract properties.
Option Strict Off
Option Explicit On

' Data contracts of the Syvedex debit-time service reference that its client sends and
' returns, in the form the proxy generator gives them.

Namespace SyvedexDebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LanlaLinResidentModel", [Namespace]:="http://soap.syderio.net/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class LanlaLinResidentModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps this field out of field-based runtime serialization. Only
        ''' DataContractSerializer fills it and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On reading, elements that match no data member are stored here and are written out again
        ''' on the next write. A record read and sent back therefore keeps fields this contract does
        ''' not declare, and setting Nothing drops them.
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
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field.
        ''' The data contract path goes through the ResidentID property instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentIDField As String
        
        ''' <summary>
        ''' No member sets Order or IsRequired, so the four are written in ordinal name order
        ''' (FirstName, LastName, MiddleName, ResidentID). Any of them may be missing on reading,
        ''' which leaves its property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentID() As String
            Get
                Return Me.ResidentIDField
            End Get
            Set
                Me.ResidentIDField = value
            End Set
        End Property
        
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
    End Class
    
    ''' <summary>
    ''' Written as one wrapper element holding a LanlaLinResponseModel element for each list item,
    ''' in list order, so an empty list gives an empty wrapper. Its XML namespace differs from the
    ''' record's above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfLanlaLinResponseModel", [Namespace]:="http://tempuri.org/", ItemName:="LanlaLinResponseModel"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfLanlaLinResponseModel
        Inherits System.Collections.Generic.List(Of LanlaLinResponseModel)
    End Class
End Namespace
