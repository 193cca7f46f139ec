' Declares WCF data contracts for two nested response shapes of a remote service. In the "Book"
' chain, a request-id envelope holds a failure record. That record's output holds a status code
' and a payload wrapper. In the "Release" chain, a request-id envelope holds a wrapper whose
' payload extends a base payload of request id, status and message. Every setter assigns and
' raises PropertyChanged only when the value differs, so bound views refresh without redundant
' events. Each class not derived from another contract here keeps unrecognised XML in
' ExtensionData, so a response that is read and written back keeps members these classes do not
' declare.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' "Book" contract wrapping a booking failure. KnownType lets
    ''' TALSALIABookInmatesFailureResponse be read where this contract is expected.
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIABookInmatesFailureResponse))>  _
    Public Class CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out when a formatter serializes the class through
        ''' SerializableAttribute; the data contract serializer still reaches it through the
        ''' ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts as Guid.Empty on a new instance; because the member is IsRequired, an incoming
        ''' message without the element fails to deserialize instead of leaving Empty here.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization of a stream that lacks this field
        ''' succeed, leaving the field Nothing rather than throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        
        ''' <summary>
        ''' Browsable(False) hides the round-trip holder from property grids; the serializer fills
        ''' it on read and writes it back on write, so callers normally leave it alone.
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
        ''' IsRequired makes DataContractSerializer throw SerializationException when the element is
        ''' absent on read, and forces the element to be written even when it holds Guid.Empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Guid is compared with Equals, so setting the value already held raises nothing;
                ' assigning Guid.Empty to a fresh instance is silent, because the field already
                ' holds Empty.
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false omits the element entirely while response is Nothing, instead of
        ''' writing a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
            Get
                Return Me.responseField
            End Get
            Set
                ' The check is by reference, so assigning a different failure object with
                ' identical contents still counts as a change and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When nothing has subscribed, RaiseEvent skips the call, so setting properties on an
        ''' unbound instance costs only the comparison.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name exactly, because bindings match on that
        ''' string. It is Protected so derived contracts such as
        ''' TALSALIAGenericRestPayloadOfSuccessDataFailureData1 can raise through it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is always Me, so a handler on a nested object sees that inner object, not
            ' the enclosing envelope; observing changes deep in the chain needs a subscription at
            ' each level.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Failure record placed under the Book envelope's response: optional text in data, two
    ''' required flags isBoom and isServer, and an optional output holding a status code and
    ''' payload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book")>  _
    Public Class TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As String
        
        ''' <summary>
        ''' Both flags default to False, and being IsRequired they are always written, so False on
        ''' the wire cannot be told apart from a flag that was never set.
        ''' </summary>
        Private isBoomField As Boolean
        
        Private isServerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputField As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        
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
        ''' No member in this class sets Order, so the serializer writes them alphabetically by
        ''' ordinal name: data, isBoom, isServer, output ('B' sorts before 'S').
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As String
            Get
                Return Me.dataField
            End Get
            Set
                ' For strings the reference check means that assigning a separate String instance
                ' with the same text raises PropertyChanged again, although the visible text is
                ' unchanged.
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isBoom() As Boolean
            Get
                Return Me.isBoomField
            End Get
            Set
                ' Boolean Equals means only a real flip, False to True or back, raises the event.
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
        Public Property output() As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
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
    ''' Output section of the failure record; statusCode is always present, while payload may be
    ''' missing and is then Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book")>  _
    Public Class TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0 and, being IsRequired, is written even when 0, so a reader cannot
        ''' distinguish an unset code from one deliberately set to 0.
        ''' </summary>
        Private statusCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        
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
        ''' Order:=1 places payload after statusCode, because members without an Order are written
        ''' first; the wire order is statusCode then payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property payload() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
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
    ''' The contract name literal is split with "&amp; _" and joined at compile time into one name
    ''' that must match the wire exactly. Any re-wrap must keep the characters identical. The three
    ''' KnownTypes may appear, tagged by xsi:type, wherever this contract is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuc"& _
        "cessDataFailureData", [Namespace]:="Release"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfSuccessDataFailureData1)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAReleaseInmatesResponse))>  _
    Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Same rule as on the Book side: a required Guid that defaults to Empty and must be
        ''' present in every incoming message.
        ''' </summary>
        Private requestIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        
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
        ''' Typed to the Release-namespace wrapper, the class with the trailing 1, not the Book-side
        ''' wrapper that the failure output's payload uses.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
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
    ''' The CLR name carries a trailing 1 but the contract Name does not. The serializer matches
    ''' elements by contract Name plus the "Release" namespace, so the suffix only separates types
    ''' inside .NET.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release")>  _
    Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIAGenericRestPayloadOfSuccessDataFailureData1
        
        ''' <summary>
        ''' Required like the other status members, so it is written on every serialization,
        ''' whatever enum value it currently holds.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes2
        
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
        
        ''' <summary>
        ''' Optional; left Nothing it is omitted from the output because EmitDefaultValue is false.
        ''' </summary>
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
        ''' Declared as the derived payload type; TALSALIABaseRestPayload1 also lists this type as
        ''' known, so the same object can be read where the base contract is expected.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIAGenericRestPayloadOfSuccessDataFailureData1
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
        Public Property statusCode() As TALSALIAResponseCodes2
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Enum values compare with Equals, so reassigning the current code raises nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=3 pushes error_message behind the three unordered members written alphabetically,
        ''' giving the wire order message, payload, statusCode, error_message.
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
    ''' Release-side response adding an optional FailureResponse to its inherited members. Members
    ''' inherited from the base are written before FailureResponse, because a derived contract's
    ''' members follow its base's. The class is listed as a known type on the base inmate response
    ''' contract above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAReleaseInmatesResponse", [Namespace]:="Release")>  _
    Public Class TALSALIAReleaseInmatesResponse
        Inherits TALSALIAInmateAPIResponseOfSuccessDataFailureData1
        
        ''' <summary>
        ''' OptionalField, so formatter streams without this field still deserialize and leave
        ''' FailureResponse Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIAReleaseInmatesFailureResponse
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FailureResponse() As TALSALIAReleaseInmatesFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    ' Raises through the RaisePropertyChanged inherited from the base class; the
                    ' string must equal the property name for bindings to refresh.
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payload that adds data to the base payload's requestId, status and message. On the wire the
    ''' base members come first in their own order, followed by data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release")>  _
    Public Class TALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits TALSALIABaseRestPayload1
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As TALSALIAResponseDataOfSuccessDataFailureData1
        
        ''' <summary>
        ''' EmitDefaultValue false drops the data element when it is Nothing, so a payload carrying
        ''' only status and message stays short.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As TALSALIAResponseDataOfSuccessDataFailureData1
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
    End Class
    
    ''' <summary>
    ''' Base payload contract; its KnownType lets a member declared as this type carry the derived
    ''' payload with its data, identified by xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseRestPayload", [Namespace]:="Release"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericRestPayloadOfSuccessDataFailureData1))>  _
    Public Class TALSALIABaseRestPayload1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' Integer status defaults to 0; as an IsRequired member it is always written and must
        ''' always be present when read.
        ''' </summary>
        Private statusField As Integer
        
        ''' <summary>
        ''' OptionalField keeps formatter deserialization working for streams without a message; the
        ''' field is then Nothing.
        ''' </summary>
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
        ''' Order:=2 writes message after the unordered requestId and status, giving requestId,
        ''' status, message before any derived member such as data.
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
        
        ''' <summary>
        ''' Being Protected, this lets the data setter of
        ''' TALSALIAGenericRestPayloadOfSuccessDataFailureData1 raise through the single event
        ''' declared here, since derived classes cannot raise a base event directly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
