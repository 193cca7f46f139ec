' Defines the data contracts that the DataContractSerializer reads and writes for booking and
' release responses. Each set sits under its own XML namespace, "Book" or "Release", and the two
' sets share contract names, with a "1" suffix on the Visual Basic names of the release copies. An
' outer envelope carries a required request Guid and an optional inner wrapper, which holds a
' message, a payload and a required status code. In the booking set, that payload holds its own
' request Guid, status and message, plus a result object listing successful and failed Data
' entries. Every property setter raises PropertyChanged only when the stored value changes, and
' each class keeps unrecognised XML in ExtensionData so it survives a read-then-write round trip.
Namespace TALSALIADebitTimeProxy
''' <summary>
''' This is the booking response envelope. The KnownType list lets the serializer accept a derived
''' type, such as TALSALIABookInmatesResponse sent with xsi:type, where this base type is declared.
''' Dropping an entry makes such a message fail to deserialize.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Book")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIABookInmatesResponse))>  _
Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' NonSerialized makes serializers that go by the Serializable attribute skip this field. Only
    ''' the DataContractSerializer fills it, with XML elements this contract does not declare, and
    ''' it writes them back out if the object is serialized again.
    ''' </summary>
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' This field has no OptionalField attribute, so a Serializable-based stream must contain it,
    ''' while the OptionalField members below may be absent without error.
    ''' </summary>
    Private requestIdField As Global.System.Guid
    
    ''' <summary>
    ''' OptionalField lets a Serializable stream that lacks this field still load, which leaves the
    ''' field Nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData
    
    ''' <summary>
    ''' Browsable(false) keeps the extension bag out of designer property grids, because it is
    ''' IExtensibleDataObject plumbing and not data for callers to edit.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With IsRequired, reading an envelope that has no requestId element throws a
    ''' SerializationException. When writing, the Guid is always emitted, even if it is still
    ''' Guid.Empty because nothing set it.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property requestId() As Global.System.Guid
        Get
            Return Me.requestIdField
        End Get
        Set
            ' Guid is compared by value, so assigning the same Guid again leaves the field
            ' untouched and raises no event.
            If (Me.requestIdField.Equals(value) <> true) Then
                Me.requestIdField = value
                Me.RaisePropertyChanged("requestId")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' EmitDefaultValue:=false drops the element when response is Nothing. A missing element on
    ''' read is not an error and leaves response Nothing, so callers must check for Nothing before
    ''' using the wrapper.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData
        Get
            Return Me.responseField
        End Get
        Set
            ' The comparison is by reference, so setting the same instance does nothing, while a
            ' different instance with identical contents still counts as a change and raises the
            ' event.
            If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                Me.responseField = value
                Me.RaisePropertyChanged("response")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Each setter raises this event after storing the new value, so a handler that reads the
    ''' property sees the updated value.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The event delegate is copied to a local before the Nothing test, so a handler removed on
        ' another thread between the test and the call cannot leave a Nothing delegate to invoke.
        ' PropertyChangedEvent is the hidden field that Visual Basic creates for the event.
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This is the inner wrapper of the booking envelope. No member sets Order, so members are written
''' and expected in alphabetical order: message, payload, statusCode.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Book")>  _
Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This field holds any booking wrapper elements the contract does not define, such as elements
    ''' outside the expected sequence.
    ''' </summary>
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private messageField As String
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private payloadField As TALSALIAGenericRestPayloadOfData
    
    Private statusCodeField As TALSALIAResponseCodes1
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' EmitDefaultValue:=false omits the element when message is Nothing, but an empty string is
    ''' not Nothing and is still written.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set
            ' Strings are compared by reference here, so assigning an equal but separate string
            ' object still raises PropertyChanged.
            If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                Me.messageField = value
                Me.RaisePropertyChanged("message")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Only statusCode is required, so a wrapper with just that element deserializes and leaves
    ''' message and payload Nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property payload() As TALSALIAGenericRestPayloadOfData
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
    ''' This member is required, so a wrapper without statusCode fails to deserialize. Booking uses
    ''' TALSALIAResponseCodes1 and release uses TALSALIAResponseCodes2; the two are separate types and not
    ''' interchangeable.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property statusCode() As TALSALIAResponseCodes1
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
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The same local-copy guard as in the envelope protects the event raise against concurrent
    ''' handler removal.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This class declares no members and exists to give the serializer a contract with this name in
''' the "Book" namespace. An instance is read and written with the envelope's requestId and
''' response.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Book")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIABookInmatesResponse))>  _
Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData
    Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData
End Class

''' <summary>
''' This is another member-free link in the booking chain. Its KnownType entry lets a
''' TALSALIABookInmatesResponse be read wherever this class is the declared type.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfData", [Namespace]:="Book")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIABookInmatesResponse))>  _
Public Class TALSALIAInmateAPIResponseOfData
    Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData
End Class

''' <summary>
''' This is the booking payload body. Its requestId and status are both required, so a payload
''' element missing either one fails to deserialize.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericRestPayloadOfData", [Namespace]:="Book")>  _
Public Class TALSALIAGenericRestPayloadOfData
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    Private requestIdField As Global.System.Guid
    
    ''' <summary>
    ''' status uses TALSALIAResponseCodes1, the same type as the wrapper's statusCode, so values
    ''' from the two levels can be compared directly.
    ''' </summary>
    Private statusField As TALSALIAResponseCodes1
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private messageField As String
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private dataField As TALSALIAResponseDataOfData
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This requestId is separate from the envelope's requestId, and nothing here keeps the two
    ''' equal. Each is read from its own element.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property requestId() As Global.System.Guid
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property status() As TALSALIAResponseCodes1
        Get
            Return Me.statusField
        End Get
        Set
            ' The status field is compared with Equals rather than by reference, so re-assigning
            ' the current code raises no event.
            If (Me.statusField.Equals(value) <> true) Then
                Me.statusField = value
                Me.RaisePropertyChanged("status")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Members without Order come first in alphabetical order, then the ordered ones by number,
    ''' giving requestId, status, message (2), data (3). Changing an Order value changes the element
    ''' sequence the DataContractSerializer writes and expects, and elements that arrive out of
    ''' sequence are not bound to their members.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
    ''' data stays Nothing when its element is absent, which is a different case from a present data
    ''' element whose successful and failed lists are both missing.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public Property data() As TALSALIAResponseDataOfData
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
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This class holds the result lists of a booking call, splitting Data entries into those that
''' succeeded and those that failed.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseDataOfData", [Namespace]:="Book")>  _
Public Class TALSALIAResponseDataOfData
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Both arrays are OptionalField, so a Serializable stream without them loads with the arrays
    ''' left Nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private successfulField() As Data
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private failedField() As Data
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A Nothing array is omitted, but an empty array is still written as an empty element. Readers
    ''' can therefore see either Nothing or a zero-length array when there are no entries, and must
    ''' handle both.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property successful() As Data()
        Get
            Return Me.successfulField
        End Get
        Set
            ' Arrays are compared by reference. Replacing the array with a new one raises the
            ' event, but changing an element inside the current array does not.
            If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                Me.successfulField = value
                Me.RaisePropertyChanged("successful")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Although "failed" sorts before "successful" alphabetically, successful has no Order and
    ''' failed has Order 1, so the wire sequence is successful and then failed.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property failed() As Data()
        Get
            Return Me.failedField
        End Get
        Set
            If (Object.ReferenceEquals(Me.failedField, value) <> true) Then
                Me.failedField = value
                Me.RaisePropertyChanged("failed")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This is the release envelope, with the same layout as the booking one. Its contract name is the
''' same as the booking envelope's, so only the "Release" namespace string tells the two apart, and
''' that string must match the XML being read.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Release")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData1))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData1))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAReleaseInmatesResponse))>  _
Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData1
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' As in the booking envelope, this field has no OptionalField attribute, so Serializable-based
    ''' streams must contain it.
    ''' </summary>
    Private requestIdField As Global.System.Guid
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData1
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A release envelope without requestId fails to deserialize, and an unset Guid is still
    ''' written out as Guid.Empty.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property requestId() As Global.System.Guid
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
    ''' This property is typed to the release wrapper, not the booking wrapper, so a booking wrapper
    ''' instance cannot be assigned here.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData1
        Get
            Return Me.responseField
        End Get
        Set
            ' Reference comparison applies here too: only assigning a different wrapper instance
            ' raises PropertyChanged.
            If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                Me.responseField = value
                Me.RaisePropertyChanged("response")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This is the release counterpart of the inner wrapper, with the same layout. Its payload is
''' TALSALIAGenericRestPayloadOfData1 and its status is TALSALIAResponseCodes2.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Release")>  _
Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData1
    Inherits Object
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This field holds release wrapper elements that the contract does not declare, which are kept
    ''' for re-serialization.
    ''' </summary>
    <Global.System.NonSerializedAttribute()>  _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private messageField As String
    
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private payloadField As TALSALIAGenericRestPayloadOfData1
    
    Private statusCodeField As TALSALIAResponseCodes2
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With no Order values, the release wrapper members follow the same alphabetical sequence as
    ''' the booking wrapper: message, payload, statusCode.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
    ''' payload is optional and stays Nothing when the element is absent. When present, it is read
    ''' as TALSALIAGenericRestPayloadOfData1 under the "Release" namespace.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property payload() As TALSALIAGenericRestPayloadOfData1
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
    ''' As in the booking wrapper, a release wrapper without statusCode fails to deserialize, and
    ''' the field's default value is written when nothing was assigned.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property statusCode() As TALSALIAResponseCodes2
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
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The delegate is copied to a local before the Nothing test, as in the other classes, so
    ''' removing the last handler concurrently cannot cause a call on Nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim handler As Global.System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (handler) Is Nothing) Then
            handler(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This is a member-free link in the release chain. Its KnownType entries let
''' TALSALIAInmateAPIResponseOfData1 and TALSALIAReleaseInmatesResponse be read wherever this class
''' is the declared type.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData", [Namespace]:="Release")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfData1))>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAReleaseInmatesResponse))>  _
Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData1
    Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfData1
End Class

''' <summary>
''' This is the release counterpart of TALSALIAInmateAPIResponseOfData. Its KnownType entry links
''' TALSALIAReleaseInmatesResponse into the chain for the "Release" namespace.
''' </summary>
<Global.System.SerializableAttribute()>  _
<Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<Global.System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfData", [Namespace]:="Release")>  _
<Global.System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAReleaseInmatesResponse))>  _
Public Class TALSALIAInmateAPIResponseOfData1
    Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfData1
End Class


End Namespace
