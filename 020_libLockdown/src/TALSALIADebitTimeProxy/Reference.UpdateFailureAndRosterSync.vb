' Defines data contracts that the DataContractSerializer reads and writes for two reply shapes: a
' failure reply in the "Update" contract namespace and a roster-sync reply in the "Sync"
' namespace. The sync reply nests three levels. A base response holds a request id and a wrapper,
' the wrapper holds a message, a status code, error text and a payload, and the payload holds
' three arrays of records. TALSALIARosterSyncResponse adds a failure part after the inherited
' members. Each class that implements IExtensibleDataObject keeps unrecognised XML elements in
' ExtensionData, so a read-then-write round trip carries them along. Each data-member setter
' stores the value and raises PropertyChanged only when the new value differs from the stored one:
' by reference for strings, arrays and objects, and by Equals for value types.
Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' Failure reply in the "Update" contract namespace. Its wire name is the Name string, which
    ''' lacks the trailing 2 of the class name, so the XML element is matched by that string and not
    ''' by the class name. None of its members sets Order, so the serializer sorts them
    ''' alphabetically and writes data, isBoom, isServer, output in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of binary serialization under the Serializable
        ''' attribute. The DataContractSerializer never treats it as a data member and reaches it
        ''' only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field.
        ''' Throughout this file, each field whose property has EmitDefaultValue false carries
        ''' OptionalField, and each field whose property is IsRequired does not.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As String
        
        ''' <summary>
        ''' Has no OptionalField because its property is IsRequired. A reply without an isBoom
        ''' element makes deserialization throw instead of leaving the value at False.
        ''' </summary>
        Private isBoomField As Boolean
        
        Private isServerField As Boolean
        
        ''' <summary>
        ''' Stays Nothing after a read when the output element is absent, so code that walks into
        ''' output must test for Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputField As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        
        ''' <summary>
        ''' Browsable(false) hides the bag from property grids. On read, the serializer stores here
        ''' any elements it could not map to a member, and it writes them back out on the next
        ''' serialization of this object.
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
        ''' With EmitDefaultValue false, a data value of Nothing is left out of the written XML
        ''' entirely instead of being written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As String
            Get
                Return Me.dataField
            End Get
            Set
                ' The comparison is by reference, so assigning a different string instance with
                ' the same text still stores it and raises PropertyChanged, while assigning the
                ' same instance again raises nothing.
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes the serializer demand the element on read. Because EmitDefaultValue
        ''' keeps its default of true, the element is also written when the value is False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isBoom() As Boolean
            Get
                Return Me.isBoomField
            End Get
            Set
                ' Boolean.Equals compares values, so setting isBoom to its current value leaves
                ' the field alone and raises no event. The isServer setter below works the same
                ' way.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property output() As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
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
        
        ''' <summary>
        ''' Every data-member setter in this class raises this event with the property name as text
        ''' and Me as sender. The ExtensionData setter does not raise it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived classes can notify for their own members. RaiseEvent has no
        ''' effect when no handler is attached, so setters called during deserialization, before
        ''' anyone subscribes, only store values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Output part of the Update failure reply: an integer status code followed by a payload
    ''' wrapper. statusCode has the default Order, which sorts before any explicit Order, and
    ''' payload has Order 1, so statusCode is always written first and the serializer expects it
    ''' first on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A plain Integer, unlike the enum-typed status code of the Sync wrapper, so any numeric
        ''' value in range deserializes. The member is required, so the value 0 is still written and
        ''' must be present on read.
        ''' </summary>
        Private statusCodeField As Integer
        
        ''' <summary>
        ''' Optional like the other EmitDefaultValue false members: a missing payload element leaves
        ''' this Nothing rather than failing the read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        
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
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places payload after statusCode. The gap below 1 does not matter, because only
        ''' the relative order of Order values decides position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property payload() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
            Get
                Return Me.payloadField
            End Get
            Set
                ' Reference test: changing fields inside the current wrapper raises no payload
                ' notification here. Only assigning a different wrapper instance does.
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
    ''' Root of the roster-sync reply chain. The two KnownType entries let the serializer accept the
    ''' derived contracts, marked by a type attribute in the XML, wherever this base type is
    ''' declared. Members of this base class serialize before any member a derived class adds, so
    ''' requestId and response, which sort alphabetically, come ahead of FailureResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreat"& _ 
        "edDataReleasedDataUpdatedData", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARosterSyncResponse)),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Guid with no OptionalField. Its property is required, so the requestId element must be
        ''' present and must parse as a Guid, or reading the whole reply fails.
        ''' </summary>
        Private requestIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        
        ''' <summary>
        ''' TALSALIARosterSyncResponse and its intermediate type keep unknown elements through this
        ''' inherited bag.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Guid.Equals compares the full 128-bit value, so only a different identifier
                ' updates the field and raises requestId.
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the wrapper that carries the status, the message texts and the sync payload. When
        ''' it is Nothing, the element is omitted on write.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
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
    ''' Wrapper for the sync outcome. message, payload and statusCode set no Order and sort
    ''' alphabetically in that order, and error_message, with Order 3, comes after all of them. The
    ''' write order is therefore message, payload, statusCode, error_message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedDa"& _ 
        "ta", [Namespace]:="Sync"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Optional, so a wrapper that carries only a status and a message deserializes with this
        ''' left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        
        ''' <summary>
        ''' A value that TALSALIAResponseCodes4 does not list as a member makes deserialization of the
        ''' whole response fail.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes4
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private error_messageField As String
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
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
        
        ''' <summary>
        ''' Required enum: the element is demanded on read and written even when the value is the
        ''' enum's default. The serializer writes the enum as its member name rather than as a
        ''' number.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes4
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Enum Equals compares the underlying values, so setting the current status again
                ' raises nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 puts error_message after the three members that set no Order. Reading it
        ''' therefore expects it as the last element of the wrapper.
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
    ''' Adds no members of its own, but it has its own contract name in the Sync namespace and its
    ''' own KnownType entry. Where this type is declared, a TALSALIARosterSyncResponse element can
    ''' still be read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpda"& _ 
        "tedData", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARosterSyncResponse)),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        
    End Class
    
    ''' <summary>
    ''' Most derived sync reply. It inherits requestId, response, ExtensionData and
    ''' RaisePropertyChanged, and adds FailureResponse, which is written after all inherited
    ''' members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARosterSyncResponse", [Namespace]:="Sync"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIARosterSyncResponse
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        
        ''' <summary>
        ''' Optional field, so a sync reply with no failure part reads successfully with this left
        ''' as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIARosterSyncFailureResponse
        
        ''' <summary>
        ''' Omitted when Nothing, so a successful reply is written with only the inherited requestId
        ''' and response elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FailureResponse() As TALSALIARosterSyncFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                ' Notifies through the inherited protected RaisePropertyChanged, so handlers
                ' attached to the base PropertyChanged event also see changes to FailureResponse.
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Gives the inherited failure contract a name in the Sync namespace. It adds no members, so
    ''' its content on the wire is exactly that of its base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARosterSyncFailureResponse", [Namespace]:="Sync"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIARosterSyncFailureResponse
        Inherits CPCAPIFailureResponseOfTALSALIABaseRestPayload
        
    End Class
    
    ''' <summary>
    ''' Payload of a roster sync, made of three independent arrays of records. None of the members
    ''' sets Order, so they are written alphabetically: createdInmates, releasedInmates,
    ''' updatedInmates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData", [Namespace]:="Sync"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIARosterSyncPayloadOfCreatedDataReleasedDataUpdatedData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each array is optional on its own. A Nothing array is omitted on write and stays Nothing
        ''' when its element is missing on read, so callers must check each array for Nothing before
        ''' iterating it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private createdInmatesField() As CreatedData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private releasedInmatesField() As ReleasedData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private updatedInmatesField() As UpdatedData
        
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
        Public Property createdInmates() As CreatedData()
            Get
                Return Me.createdInmatesField
            End Get
            Set
                ' The comparison is by reference, so replacing elements inside the current array
                ' raises no event. Only assigning a different array instance does, and the same
                ' holds for the other two arrays.
                If (Object.ReferenceEquals(Me.createdInmatesField, value) <> true) Then
                    Me.createdInmatesField = value
                    Me.RaisePropertyChanged("createdInmates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property releasedInmates() As ReleasedData()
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
        Public Property updatedInmates() As UpdatedData()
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Record type held in createdInmates. It derives from ReleasedData, so ReleasedData's members
    ''' come first on the wire and the members below follow. The KnownType entry lets an UpdatedData
    ''' element be read where a CreatedData is declared, such as an item of createdInmates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreatedData", [Namespace]:="Sync"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdatedData)),  _
     System.SerializableAttribute()>  _
    Public Class CreatedData
        Inherits ReleasedData
        
        ''' <summary>
        ''' Write order within this class: first_name and middle_name set no Order and sort first,
        ''' then last_name (2), date_of_birth (3), booked_in_date (4), Location_Id (5), enabled (6),
        ''' passcode (7) and doc_id (8).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private first_nameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private middle_nameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private last_nameField As String
        
        ''' <summary>
        ''' Both date fields lack OptionalField and back required members. A record missing either
        ''' date element makes the whole reply fail to deserialize.
        ''' </summary>
        Private date_of_birthField As Date
        
        Private booked_in_dateField As Date
        
        ''' <summary>
        ''' Location_Id and enabled are required as well, so values of 0 and False are still written
        ''' and both elements must be present on read.
        ''' </summary>
        Private Location_IdField As Integer
        
        Private enabledField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private passcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private doc_idField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property first_name() As String
            Get
                Return Me.first_nameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.first_nameField, value) <> true) Then
                    Me.first_nameField = value
                    Me.RaisePropertyChanged("first_name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property middle_name() As String
            Get
                Return Me.middle_nameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.middle_nameField, value) <> true) Then
                    Me.middle_nameField = value
                    Me.RaisePropertyChanged("middle_name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property last_name() As String
            Get
                Return Me.last_nameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.last_nameField, value) <> true) Then
                    Me.last_nameField = value
                    Me.RaisePropertyChanged("last_name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 puts date_of_birth right after last_name, which has Order 2, within this class's
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property date_of_birth() As Date
            Get
                Return Me.date_of_birthField
            End Get
            Set
                ' DateTime.Equals compares ticks only. A new value that differs from the stored
                ' one only in Kind counts as equal, so the field keeps its old Kind and no event
                ' is raised. booked_in_date behaves the same way.
                If (Me.date_of_birthField.Equals(value) <> true) Then
                    Me.date_of_birthField = value
                    Me.RaisePropertyChanged("date_of_birth")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property booked_in_date() As Date
            Get
                Return Me.booked_in_dateField
            End Get
            Set
                If (Me.booked_in_dateField.Equals(value) <> true) Then
                    Me.booked_in_dateField = value
                    Me.RaisePropertyChanged("booked_in_date")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 keeps Location_Id between booked_in_date and enabled. Moving it changes the
        ''' element order the serializer expects on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Location_Id() As Integer
            Get
                Return Me.Location_IdField
            End Get
            Set
                If (Me.Location_IdField.Equals(value) <> true) Then
                    Me.Location_IdField = value
                    Me.RaisePropertyChanged("Location_Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property enabled() As Boolean
            Get
                Return Me.enabledField
            End Get
            Set
                If (Me.enabledField.Equals(value) <> true) Then
                    Me.enabledField = value
                    Me.RaisePropertyChanged("enabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing. It is an optional member with Order 7, so it is written between
        ''' enabled and doc_id.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property passcode() As String
            Get
                Return Me.passcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.passcodeField, value) <> true) Then
                    Me.passcodeField = value
                    Me.RaisePropertyChanged("passcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With Order 8, doc_id is the last element written for this record and the last one the
        ''' serializer expects on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property doc_id() As String
            Get
                Return Me.doc_idField
            End Get
            Set
                If (Object.ReferenceEquals(Me.doc_idField, value) <> true) Then
                    Me.doc_idField = value
                    Me.RaisePropertyChanged("doc_id")
                End If
            End Set
        End Property
    End Class
    
End Namespace
