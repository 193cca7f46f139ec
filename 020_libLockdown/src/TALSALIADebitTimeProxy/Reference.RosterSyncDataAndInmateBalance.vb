' Defines the data contracts that the DataContractSerializer reads and writes in two XML
' namespaces. Under "Sync" there is a record type (id, facility_id, apin), a subclass that adds
' inmate_id, and a nested failure envelope whose innermost wrapper holds a status record. Under
' "InmateBalance" there is a response carrying a list of Data3 records, extended by a subclass
' with a status code and failure detail. Every property setter except ExtensionData stores a value
' and raises PropertyChanged only when it differs from the current one. Reference types are
' compared by identity and value types by Equals. Classes deriving directly from Object implement
' IExtensibleDataObject, and the attributes fix each element's presence, omission and position on
' the wire.
Option Strict Off
Option Explicit On


Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' The KnownType entries let the serializer accept a CreatedData or UpdatedData instance where
    ''' a ReleasedData is declared, writing an xsi:type so the reader rebuilds that class. A subtype
    ''' neither listed here nor registered with the serializer some other way is rejected during
    ''' serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ReleasedData", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreatedData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdatedData))>  _
    Public Class ReleasedData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements that the reader could not match to a declared member, so they are written
        ''' back out when the object is serialized again. NonSerialized keeps this field out of
        ''' binary serialization, which the Serializable attribute otherwise enables for every field
        ''' in the class.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only matters to binary serialization, where it lets a stream that lacks
        ''' this field still deserialize. On the data contract side, EmitDefaultValue on the
        ''' property decides whether id appears.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As String
        
        ''' <summary>
        ''' This field is a value type, so it holds 0 until set. Because the property is IsRequired,
        ''' that 0 is still written.
        ''' </summary>
        Private facility_idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        ''' <summary>
        ''' Browsable(false) hides this property from designers. Its setter assigns directly and
        ''' raises no PropertyChanged, unlike every other setter in the document.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing id is left out entirely. With no Order, id is written ahead of facility_id
        ''' (Order 1) and apin (Order 2), so the element sequence is id, facility_id, apin.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                ' The comparison is by reference, not by text. Assigning a separate String
                ' instance with the same characters still stores it and raises the event, while
                ' assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.idField, value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=true makes reading fail with a SerializationException when facility_id is
        ''' absent. It also forces the element to be written even when its value is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property facility_id() As Integer
            Get
                Return Me.facility_idField
            End Get
            Set
                ' Integer Equals compares values, so setting 7 when the field already holds 7 does
                ' nothing and raises no event.
                If (Me.facility_idField.Equals(value) <> true) Then
                    Me.facility_idField = value
                    Me.RaisePropertyChanged("facility_id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places apin last. Like id, it is dropped from the output when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property apin() As String
            Get
                Return Me.apinField
            End Get
            Set
                If (Object.ReferenceEquals(Me.apinField, value) <> true) Then
                    Me.apinField = value
                    Me.RaisePropertyChanged("apin")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in the class funnels its notification through here, and Protected access
        ''' lets subclasses reach it too. RaiseEvent with no subscribers does nothing, so setters
        ''' behave the same before anyone listens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds a required inmate_id to everything inherited from CreatedData. The serializer writes
    ''' inherited members first, so inmate_id follows all elements contributed by the base classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdatedData", [Namespace]:="Sync")>  _
    Public Class UpdatedData
        Inherits CreatedData
        
        Private inmate_idField As Integer
        
        ''' <summary>
        ''' IsRequired means a message missing inmate_id fails to deserialize rather than producing
        ''' 0. An unset instance still writes inmate_id as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property inmate_id() As Integer
            Get
                Return Me.inmate_idField
            End Get
            Set
                If (Me.inmate_idField.Equals(value) <> true) Then
                    Me.inmate_idField = value
                    Me.RaisePropertyChanged("inmate_id")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outer failure envelope for "Sync" calls. The KnownType lets a TALSALIARosterSyncFailureResponse
    ''' stand where this type is declared. The nesting runs response, then output, then payload,
    ''' then payload again. Any level can be Nothing, and a Nothing level is simply omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CPCAPIFailureResponseOfTALSALIABaseRestPayload", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARosterSyncFailureResponse))>  _
    Public Class CPCAPIFailureResponseOfTALSALIABaseRestPayload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Until set, this field holds the default Guid. That default is still written because
        ''' requestId is IsRequired.
        ''' </summary>
        Private requestIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIAFailureResponseOfTALSALIABaseRestPayload
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' requestId and response carry no Order, so they sort by name and requestId comes first.
        ''' The two names share "re", then 'q' (113) sorts before 's' (115).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIAFailureResponseOfTALSALIABaseRestPayload
            Get
                Return Me.responseField
            End Get
            Set
                ' Only replacing the nested object raises PropertyChanged for response. Edits made
                ' inside the existing nested object raise that object's own event, which is not
                ' forwarded here.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the middle level of the failure envelope: a free-form data string, two required
    ''' flags and the output block. No member sets Order, so they are written alphabetically as
    ''' data, isBoom, isServer, output, with 'B' sorting before 'S' to put isBoom ahead of isServer.
    ''' An element arriving at the wrong position is not matched to its member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOfTALSALIABaseRestPayload", [Namespace]:="Sync")>  _
    Public Class TALSALIAFailureResponseOfTALSALIABaseRestPayload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As String
        
        Private isBoomField As Boolean
        
        Private isServerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputField As TALSALIAFailureResponseOutputOfTALSALIABaseRestPayload
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As String
            Get
                Return Me.dataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Both flags are IsRequired, so a false value is written explicitly rather than omitted. A
        ''' message lacking either flag fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isBoom() As Boolean
            Get
                Return Me.isBoomField
            End Get
            Set
                If (Me.isBoomField.Equals(value) <> true) Then
                    Me.isBoomField = value
                    Me.RaisePropertyChanged("isBoom")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isServer() As Boolean
            Get
                Return Me.isServerField
            End Get
            Set
                If (Me.isServerField.Equals(value) <> true) Then
                    Me.isServerField = value
                    Me.RaisePropertyChanged("isServer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When output is Nothing, the envelope stops at this level and only data and the two flags
        ''' are written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property output() As TALSALIAFailureResponseOutputOfTALSALIABaseRestPayload
            Get
                Return Me.outputField
            End Get
            Set
                If (Object.ReferenceEquals(Me.outputField, value) <> true) Then
                    Me.outputField = value
                    Me.RaisePropertyChanged("output")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a numeric statusCode with the payload wrapper. statusCode has no Order and payload has
    ''' Order 1, so statusCode always precedes payload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOutputOfTALSALIABaseRestPayload", [Namespace]:="Sync")>  _
    Public Class TALSALIAFailureResponseOutputOfTALSALIABaseRestPayload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This statusCode is a plain Integer, so any number deserializes. The statusCode one level
        ''' down in the wrapper is typed as an enum instead.
        ''' </summary>
        Private statusCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARestPayloadWrapperOfTALSALIABaseRestPayload
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As Integer
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Setting the same code twice raises PropertyChanged only for the first change.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property payload() As TALSALIARestPayloadWrapperOfTALSALIABaseRestPayload
            Get
                Return Me.payloadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.payloadField, value) <> true) Then
                    Me.payloadField = value
                    Me.RaisePropertyChanged("payload")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the innermost wrapper. The unordered members sort as message, payload, statusCode,
    ''' and error_message comes last through Order 3. There is no Order 1 or 2 here, and the gap
    ''' does not change placement.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIABaseRestPayload", [Namespace]:="Sync")>  _
    Public Class TALSALIARestPayloadWrapperOfTALSALIABaseRestPayload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIABaseRestPayload3
        
        ''' <summary>
        ''' Typed as the TALSALIAResponseCodes4 enum, so the incoming text must match one of its members
        ''' to deserialize.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes4
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private error_messageField As String
        
        ''' <summary>
        ''' Elements that do not fit the expected sequence of message, payload, statusCode,
        ''' error_message are kept here instead of being bound to those properties.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a nested requestId/status/message record. This element is dropped from the output
        ''' when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIABaseRestPayload3
            Get
                Return Me.payloadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.payloadField, value) <> true) Then
                    Me.payloadField = value
                    Me.RaisePropertyChanged("payload")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes4
            Get
                Return Me.statusCodeField
            End Get
            Set
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without Order 3, error_message would sort first, because 'e' precedes 'm' in message.
        ''' Removing the Order would therefore move it to the front of the wrapper.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property error_message() As String
            Get
                Return Me.error_messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.error_messageField, value) <> true) Then
                    Me.error_messageField = value
                    Me.RaisePropertyChanged("error_message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The class is named TALSALIABaseRestPayload3, but its wire name is "TALSALIABaseRestPayload". The Name
    ''' argument, not the class name, must match the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseRestPayload", [Namespace]:="Sync")>  _
    Public Class TALSALIABaseRestPayload3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Written first in this type. requestId and status are both unordered, so they sort by
        ''' name, with 'r' before 's', and both precede message at Order 2.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' This status is a plain Integer and IsRequired, so an unset instance sends 0.
        ''' </summary>
        Private statusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                If (Me.statusField.Equals(value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 keeps message after the two required members. A Nothing message is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This contract lives in namespace "InmateBalance", not "Sync". Types that share a local name
    ''' across the two namespaces are distinct contracts. The KnownType admits
    ''' TALSALIAInmateBalanceResponse where this base is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfListOfData", [Namespace]:="InmateBalance"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateBalanceResponse))>  _
    Public Class TALSALIABaseInmateAPIResponseOfListOfData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' The setter compares the array reference only. Changing elements inside the current array
        ''' raises no PropertyChanged, while assigning a different array, even one with identical
        ''' contents, raises it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField() As Data3
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing response is omitted, so the reader sees Nothing. An empty array is not Nothing
        ''' and is written as an empty response element, which reads back as an empty array. This
        ''' lets receivers tell a missing list from an empty one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As Data3()
            Get
                Return Me.responseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Extends the base response with statusCode and FailureResponse. Base members come first and
    ''' FailureResponse's Order 1 puts it after the unordered statusCode, giving the sequence
    ''' requestId, response, statusCode, FailureResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateBalanceResponse", [Namespace]:="InmateBalance")>  _
    Public Class TALSALIAInmateBalanceResponse
        Inherits TALSALIABaseInmateAPIResponseOfListOfData
        
        ''' <summary>
        ''' This enum type is separate from the TALSALIAResponseCodes4 used by the Sync wrapper. It
        ''' deserializes only when the incoming text names one of its members, and it is IsRequired,
        ''' so a missing code fails the read.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes5
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIAInmateBalanceFailureResponse
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes5
            Get
                Return Me.statusCodeField
            End Get
            Set
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When FailureResponse is Nothing, the response carries no FailureResponse element at all.
        ''' Reading such a response leaves the property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property FailureResponse() As TALSALIAInmateBalanceFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
End Namespace
