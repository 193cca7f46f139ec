' Defines the data contracts for a roster sync result in the "Sync" namespace. A wrapper carries a
' required status code, an optional message and an optional payload. The payload carries three
' Data3 arrays for created, released and updated inmates. A response class extends the base
' response type built on that wrapper and accepts TALSALIARosterSyncResponse as a known type. Both
' concrete classes keep unrecognised incoming members in ExtensionData, and each raises
' PropertyChanged only when a setter stores a different value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' The contract name and namespace, not the class name, are what must match the XML on the
    ''' wire, so renaming the class is harmless but changing Name or Namespace breaks the contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData", [Namespace]:="Sync")>  _
    Public Class TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The data contract serializer fills this through IExtensibleDataObject with members it
        ''' does not recognise and writes them back out on reserialization, while NonSerialized
        ''' keeps it out of the Serializable-style formatter path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a Serializable-style stream that lacks this field still deserialize,
        ''' leaving it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARosterSyncPayloadOfData
        
        ''' <summary>
        ''' Unlike its siblings this field has no OptionalField, matching the required status of its
        ''' data member.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes4
        
        ''' <summary>
        ''' The setter deliberately raises no PropertyChanged, so listeners are never told when
        ''' extension data is replaced.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing message is omitted from the output entirely
        ''' instead of being written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                ' The comparison is by reference, so assigning a different string instance with
                ' identical text still raises the event, while Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIARosterSyncPayloadOfData
            Get
                Return Me.payloadField
            End Get
            Set
                ' Because only the reference is compared, changing arrays inside the current
                ' payload object never raises an event on this wrapper.
                If (Object.ReferenceEquals(Me.payloadField, value) <> true) Then
                    Me.payloadField = value
                    Me.RaisePropertyChanged("payload")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes the serializer always write statusCode, even at the enum's default
        ''' value, and reject incoming data that lacks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes4
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Equals on the enum compares values, so reassigning the current code raises
                ' nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the handler to a local first means that a subscriber removed on another
            ' thread between the check and the call cannot leave a Nothing delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' KnownType lets the serializer accept a TALSALIARosterSyncResponse wherever this type is
    ''' declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfData", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARosterSyncResponse))>  _
    Public Class TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfData
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData
    End Class
    
    ''' <summary>
    ''' The payload groups inmate changes by kind. Each array is independent and may be Nothing when
    ''' the sender left that element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARosterSyncPayloadOfData", [Namespace]:="Sync")>  _
    Public Class TALSALIARosterSyncPayloadOfData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A missing element leaves this Nothing, which is distinct from an empty array, so callers
        ''' must check for both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private createdInmatesField() As Data3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private releasedInmatesField() As Data3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private updatedInmatesField() As Data3
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property createdInmates() As Data3()
            Get
                Return Me.createdInmatesField
            End Get
            Set
                ' Array identity, not content, decides whether the event fires: overwriting
                ' elements in the same array instance raises nothing, while assigning a new array
                ' with equal contents does.
                If (Object.ReferenceEquals(Me.createdInmatesField, value) <> true) Then
                    Me.createdInmatesField = value
                    Me.RaisePropertyChanged("createdInmates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property releasedInmates() As Data3()
            Get
                Return Me.releasedInmatesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.releasedInmatesField, value) <> true) Then
                    Me.releasedInmatesField = value
                    Me.RaisePropertyChanged("releasedInmates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property updatedInmates() As Data3()
            Get
                Return Me.updatedInmatesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.updatedInmatesField, value) <> true) Then
                    Me.updatedInmatesField = value
                    Me.RaisePropertyChanged("updatedInmates")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Listeners receive the wire-style lower-case property name, so bindings must use that
        ''' exact spelling.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
