' Defines the data contracts that DataContractSerializer uses to map response XML in three
' namespaces, "Release", "Update" and "Sync", onto objects. A base response holds a required
' requestId and an optional response wrapper. The "Update" wrapper carries message, statusCode and
' a payload, and each payload holds requestId, status, message and a data block split into
' successful and failed arrays. Each class that declares members keeps unrecognised XML in
' ExtensionData and raises PropertyChanged from its setters through its own protected helper, only
' when the stored value changes. Contract names and namespaces, not class names, decide what
' matches on the wire.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Release", Name:="TALSALIAGenericRestPayloadOfData")>  _
    Partial Public Class TALSALIAGenericRestPayloadOfData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Response payload in the "Release" namespace. Its contract name,
        ''' TALSALIAGenericRestPayloadOfData, is the same one TALSALIAGenericRestPayloadOfData2 uses in
        ''' "Update". Only the namespace tells the two apart on the wire, so changing Name or
        ''' Namespace breaks the match with the service. The extension data is kept out of
        ''' [Serializable] formatting. It holds only elements this contract does not declare, so
        ''' they survive a DataContractSerializer read and write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' requestId and status carry no OptionalField, so a [Serializable] binary stream that
        ''' lacks them fails to load, while message and data may be absent. On the wire, members
        ''' without Order come first in alphabetical order, then ordered ones ascending, giving
        ''' requestId, status, message (2), data (3).
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' The setter compares status with Equals, unlike message and data, which are compared by
        ''' reference.
        ''' </summary>
        Private statusField As TALSALIAResponseCodes2
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As TALSALIAResponseDataOfData1
        
        ''' <summary>
        ''' ExtensionData is Overridable and hidden from designer property grids. The serializer
        ''' fills it on read and writes its contents back on write, so replacing or clearing it
        ''' drops the unknown elements from the next serialization.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes DataContractSerializer throw when the element is missing from incoming
        ''' XML, and the element is always written, even at its default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Equals compares by value, so assigning the Guid already stored raises no event,
                ' and any different Guid replaces it and notifies "requestId".
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like requestId, so a reply without a status element fails to deserialize rather
        ''' than leaving the field at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property status() As TALSALIAResponseCodes2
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
        ''' EmitDefaultValue false leaves the element out entirely when message is Nothing, so a
        ''' null message and a missing one read back the same way.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                ' Strings are compared by reference, not content, so assigning a different String
                ' instance with equal text still replaces the field and raises "message".
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 puts data after message, and no element is written when data is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property data() As TALSALIAResponseDataOfData1
            Get
                Return Me.dataField
            End Get
            Set
                ' Only a different object triggers notification here; changing members inside the
                ' current data object raises nothing on this class, because that object raises its
                ' own events.
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RaisePropertyChanged reads this event's backing field, PropertyChangedEvent, and
        ''' handlers receive this object as sender.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate to a local before testing it, so a handler removed on another thread
        ''' between the test and the call cannot turn the invoke into a null dereference. With no
        ''' subscribers the call does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Release", Name:="TALSALIAResponseDataOfData")>  _
    Partial Public Class TALSALIAResponseDataOfData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the per-item outcome of a "Release" reply. successful has no Order and failed has
        ''' Order 1, so on the wire successful always precedes failed, and either array may be
        ''' absent.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a [Serializable] stream without these arrays load, leaving them
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As Data1
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As Data1
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty array is not a default value and is still written as an empty element; only
        ''' Nothing is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As Data1()
            Get
                Return Me.successfulField
            End Get
            Set
                ' Replacing the array raises "successful", but writing into its elements does not,
                ' because the array reference stays the same.
                If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As Data1()
            Get
                Return Me.failedField
            End Get
            Set
                ' The rule is the same as for successful: only a new array reference notifies, and
                ' edits to existing elements go unreported.
                If (Object.ReferenceEquals(Me.failedField, value) <> true) Then
                    Me.failedField = value
                    Me.RaisePropertyChanged("failed")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class carries its own copy of this helper because these classes inherit only from
        ''' Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayload"& _ 
        "OfData"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAUpdateInmatesResponse))>  _
    Partial Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Root of the "Update" response hierarchy. Its KnownType list names the generic response,
        ''' TALSALIAInmateAPIResponseOfData2 and TALSALIAUpdateInmatesResponse, so the serializer
        ''' can read an element typed with any of those derived contracts where this base is
        ''' declared. Those subclasses add no members of their own and inherit requestId and
        ''' response, which are written base-first.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This field lacks OptionalField, so a binary-formatted stream must include it. In XML it
        ''' is required, and requestId precedes response alphabetically because neither sets Order.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' May be Nothing when the reply omits the element, so callers must check it before reading
        ''' message, payload or statusCode.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData2
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so a reply without requestId throws during deserialization.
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
        
        ''' <summary>
        ''' Has no Order and is omitted when Nothing; it sorts alphabetically after requestId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData2
            Get
                Return Me.responseField
            End Get
            Set
                ' Only a new wrapper instance raises "response". Changing the wrapper's own
                ' members raises the event on the wrapper, not here.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData")>  _
    Partial Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Wraps one "Update" payload with a message and a required statusCode. None of the three
        ''' members sets Order, so they are written alphabetically: message, payload, statusCode.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField allows a binary stream without this field, and the XML element is likewise
        ''' omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIAGenericRestPayloadOfData2
        
        ''' <summary>
        ''' Has no OptionalField, matching the IsRequired statusCode member below.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes3
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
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
        ''' The element is omitted when payload is Nothing, and a reply lacking it reads back with
        ''' payload left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIAGenericRestPayloadOfData2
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
        ''' Required even though it sorts last, so a reply without statusCode fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes3
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Compared with Equals, so setting the same code again raises nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Callers pass the property name as a string literal, so renaming a property means
        ''' changing that literal too, or listeners receive a name that no longer exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAUpdateInmatesResponse))>  _
    Partial Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData2
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData2
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIAInmateAPIResponseOfData"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAUpdateInmatesResponse))>  _
    Partial Public Class TALSALIAInmateAPIResponseOfData2
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData2
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIAGenericRestPayloadOfData")>  _
    Partial Public Class TALSALIAGenericRestPayloadOfData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' "Update" counterpart of TALSALIAGenericRestPayloadOfData1, with the same contract name and
        ''' member layout. status is typed TALSALIAResponseCodes3 and data is TALSALIAResponseDataOfData2, so
        ''' objects cannot be moved between the two namespaces without copying fields.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' requestId and status are required while message and data are optional. The wire order is
        ''' requestId, status, message, data, matching the "Release" payload so both read the same
        ''' element sequence.
        ''' </summary>
        Private requestIdField As System.Guid
        
        Private statusField As TALSALIAResponseCodes3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Points to the "Update" data block with Data2 arrays; it is not interchangeable with
        ''' TALSALIAResponseDataOfData1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As TALSALIAResponseDataOfData2
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing requestId in the XML throws during reading.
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
        
        ''' <summary>
        ''' Required, and the setter compares with Equals, so only a different code notifies
        ''' "status".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property status() As TALSALIAResponseCodes3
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
        ''' Order 2 places message after the unordered requestId and status, and the element is
        ''' omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                ' Reference comparison means equal text in a new String instance still counts as a
                ' change.
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 keeps data last, and the element is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property data() As TALSALIAResponseDataOfData2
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Reads the event's backing field once into a local, so the null check and the call see
        ''' the same delegate.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Update", Name:="TALSALIAResponseDataOfData")>  _
    Partial Public Class TALSALIAResponseDataOfData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' "Update" counterpart of TALSALIAResponseDataOfData1, holding Data2 items. successful is
        ''' written before failed because only failed has an Order.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both arrays may be Nothing after reading when the reply omits them, so once read, a
        ''' missing element and a null array cannot be told apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As Data2
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As Data2
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only Nothing is skipped on write; an empty array is still emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As Data2()
            Get
                Return Me.successfulField
            End Get
            Set
                ' Raises "successful" only when a different array is assigned.
                If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As Data2()
            Get
                Return Me.failedField
            End Get
            Set
                ' Follows the same reference-based rule for failed: reassigning the current array
                ' raises nothing.
                If (Object.ReferenceEquals(Me.failedField, value) <> true) Then
                    Me.failedField = value
                    Me.RaisePropertyChanged("failed")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Invokes handlers synchronously on the calling thread, with this object as sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="Sync", Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayload"& _ 
        "OfData"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARosterSyncResponse))>  _
    Partial Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Root of the "Sync" response shape, parallel to the "Update" base but wrapping a roster
        ''' sync payload. Its KnownType list lets the serializer accept
        ''' TALSALIAGenericInmateAPIResponseOfTALSALIARosterSyncPayloadOfData and
        ''' TALSALIARosterSyncResponse where this type is declared.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required on the wire and without OptionalField, so both XML and binary readers expect
        ''' it.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' Omitted on write when Nothing, and left Nothing on read when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' requestId precedes response in alphabetical order, and a missing element throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Compared by value, so reassigning the current Guid is a no-op.
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIARosterSyncPayloadOfData
            Get
                Return Me.responseField
            End Get
            Set
                ' Notifies "response" only when a different wrapper object is set.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate to a local before the null check, so a concurrent unsubscribe cannot
        ''' cause a null call. With no handlers, nothing happens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
