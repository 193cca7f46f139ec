' Defines the serialization contracts for a debit-time proxy: the success payload of a results
' call, the nested wrappers that describe a failed call, and the message contract that carries a
' PIN-debit purchase request. On the response side, a payload carries requestId, status and an
' optional message from its base, plus a data object holding separate arrays of successful and
' failed items. Both item types share the apin, siteId and facilityId fields of a common base. A
' failure reply nests as failure response, then output, then payload wrapper. Every data class
' raises PropertyChanged only when a setter actually changes the stored value, and keeps
' unrecognised elements in ExtensionData so they survive a read-then-write round trip.
Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' Top-level success payload; its wire name comes from the DataContract Name, so renaming the
    ''' class does not change the XML it reads or writes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits libLockdown.TALSALIADebitTimeProxy.TALSALIABaseRestPayload4
        
        ''' <summary>
        ''' OptionalField lets a binary or SOAP formatter read an older stream that lacks this
        ''' field, leaving it Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseDataOfSuccessDataFailureData3
        
        ''' <summary>
        ''' With EmitDefaultValue off, a Nothing value writes no element at all. Having no Order,
        ''' this member is written after all inherited members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseDataOfSuccessDataFailureData3
            Get
                Return Me.dataField
            End Get
            Set
                ' Reference types compare by identity here, so assigning a different but equal
                ' object still raises PropertyChanged, while reassigning the same instance does
                ' not.
                If (Not (Object.ReferenceEquals(Me.dataField, value))) Then
                    Me.dataField = value
                    ' The event fires after the field is updated, so a handler that reads the
                    ' property sees the new value.
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' KnownType lets a TALSALIAGenericRestPayloadOfSuccessDataFailureData3 be read or written
    ''' wherever this base type is declared. Without it, the subtype fails to serialize through a
    ''' base-typed member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseRestPayload", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(libLockdown.TALSALIADebitTimeProxy.TALSALIAGenericRestPayloadOfSuccessDataFailureData3)),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIABaseRestPayload4
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Extension data is excluded from binary serialization; it only holds elements the data
        ''' contract serializer did not recognise.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Neither requestId nor status is marked OptionalField, so a binary stream missing either
        ''' one fails to deserialize.
        ''' </summary>
        Private requestIdField As System.Guid
        
        Private statusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Set by the data contract serializer when it reads unknown elements and written back out
        ''' on serialization; hidden from property grids. It raises no change event.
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
        ''' IsRequired makes deserialization throw if the element is absent. Members without an
        ''' Order are written first, alphabetically, so requestId precedes status.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Value-type members compare with Equals, so setting the same Guid or number twice
                ' raises no event.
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
        ''' Order 2 places message after the unordered requestId and status. When Nothing, it is
        ''' omitted from the output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.messageField, value))) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from every tracked setter; ExtensionData is never reported.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters are safe to call on an
        ''' unobserved instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the per-item outcome of a call: the successful array and the failed array are
    ''' independent, and either may be Nothing when the element was absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseDataOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAResponseDataOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Arrays are stored as given, not copied, so callers that mutate the returned array change
        ''' this object's contents without any event firing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As libLockdown.TALSALIADebitTimeProxy.SuccessData3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As libLockdown.TALSALIADebitTimeProxy.FailureData3
        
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
        ''' Unordered, so successful is written before failed. A Nothing array is omitted, whereas
        ''' an empty array is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As libLockdown.TALSALIADebitTimeProxy.SuccessData3()
            Get
                Return Me.successfulField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged; changing an element
                ' inside it does not.
                If (Not (Object.ReferenceEquals(Me.successfulField, value))) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places failed after successful on the wire; Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As libLockdown.TALSALIADebitTimeProxy.FailureData3()
            Get
                Return Me.failedField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.failedField, value))) Then
                    Me.failedField = value
                    Me.RaisePropertyChanged("failed")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One successful item; on the wire its base members (apin, siteId, facilityId) come before id
    ''' and transId because base members are always serialized first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SuccessData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class SuccessData3
        Inherits libLockdown.TALSALIADebitTimeProxy.Data4
        
        ''' <summary>
        ''' Both id and transId are value types without OptionalField, so they always hold a value
        ''' even when a message carries none.
        ''' </summary>
        Private idField As Integer
        
        Private transIdField As System.Guid
        
        ''' <summary>
        ''' Required: an incoming SuccessData element without id fails deserialization instead of
        ''' silently defaulting.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like id; unordered members are sorted alphabetically, giving id then transId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property transId() As System.Guid
            Get
                Return Me.transIdField
            End Get
            Set
                If (Me.transIdField.Equals(value) <> true) Then
                    Me.transIdField = value
                    Me.RaisePropertyChanged("transId")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One failed item; it shares the base identifiers with SuccessData3 and adds a code and
    ''' optional message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class FailureData3
        Inherits libLockdown.TALSALIADebitTimeProxy.Data4
        
        Private failureCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureMessageField As String
        
        ''' <summary>
        ''' Required, so every failure element must supply a numeric code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property failureCode() As Integer
            Get
                Return Me.failureCodeField
            End Get
            Set
                If (Me.failureCodeField.Equals(value) <> true) Then
                    Me.failureCodeField = value
                    Me.RaisePropertyChanged("failureCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional text; when Nothing it is left out of the serialized element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property failureMessage() As String
            Get
                Return Me.failureMessageField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.failureMessageField, value))) Then
                    Me.failureMessageField = value
                    Me.RaisePropertyChanged("failureMessage")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared base for both item kinds; because both subtypes are known types, an element declared
    ''' as Data4 may be read as either one, and the xsi:type attribute decides which.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(libLockdown.TALSALIADebitTimeProxy.FailureData3)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(libLockdown.TALSALIADebitTimeProxy.SuccessData3)),  _
     System.SerializableAttribute()>  _
    Public Class Data4
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The three identifier strings are optional in binary streams and all default to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private facilityIdField As String
        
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
        ''' apin and siteId have no Order and are sorted alphabetically, so apin is written first,
        ''' then siteId, then facilityId with Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property apin() As String
            Get
                Return Me.apinField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.apinField, value))) Then
                    Me.apinField = value
                    Me.RaisePropertyChanged("apin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property siteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.siteIdField, value))) Then
                    Me.siteIdField = value
                    Me.RaisePropertyChanged("siteId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 puts facilityId after the two unordered strings; with no Order 0 or 1 members in
        ''' this class, the gap has no effect on placement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property facilityId() As String
            Get
                Return Me.facilityIdField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.facilityIdField, value))) Then
                    Me.facilityIdField = value
                    Me.RaisePropertyChanged("facilityId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subclasses raise this same event through the protected helper, so a handler attached
        ''' here sees changes to derived members such as id or failureCode.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived item classes can report their own property names through the single
        ''' event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' An element declared as this type may arrive as TALSALIAEnableInmatesFailureResponse, because
    ''' it is listed as a known type. Callers should expect that runtime type when inspecting the
    ''' result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(libLockdown.TALSALIADebitTimeProxy.TALSALIAEnableInmatesFailureResponse)),  _
     System.SerializableAttribute()>  _
    Public Class CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept only for the data contract serializer; excluded from binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Not OptionalField, so binary streams must always contain the request id.
        ''' </summary>
        Private requestIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As libLockdown.TALSALIADebitTimeProxy.TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        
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
        ''' Required; pairs the failure with the request it answers.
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
        ''' Nested failure detail; Nothing when the reply omitted it, so callers must check before
        ''' following response to output and payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As libLockdown.TALSALIADebitTimeProxy.TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
            Get
                Return Me.responseField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.responseField, value))) Then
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
    ''' Describes why a call failed, with two flags and an optional nested output; all four members
    ''' are unordered and therefore written in alphabetical order: data, isBoom, isServer, output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As String
        
        ''' <summary>
        ''' The two flags are plain Booleans without OptionalField, so binary streams must carry
        ''' both.
        ''' </summary>
        Private isBoomField As Boolean
        
        Private isServerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputField As libLockdown.TALSALIADebitTimeProxy.TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        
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
        ''' Free-form text; it is omitted from the output when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As String
            Get
                Return Me.dataField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.dataField, value))) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so a failure element without this flag is rejected rather than read as False.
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
        
        ''' <summary>
        ''' Required like isBoom; it defaults to False only on a newly constructed instance.
        ''' </summary>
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
        ''' Nested output, optional; replacing it with a different instance raises PropertyChanged
        ''' for output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property output() As libLockdown.TALSALIADebitTimeProxy.TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
            Get
                Return Me.outputField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.outputField, value))) Then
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
    ''' Carries the status code and the wrapped payload of a failed call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Public Class TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private statusCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As libLockdown.TALSALIADebitTimeProxy.TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        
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
        ''' Required integer; an element lacking it fails deserialization.
        ''' </summary>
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
        ''' Order 1 puts payload after statusCode; Nothing omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property payload() As libLockdown.TALSALIADebitTimeProxy.TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
            Get
                Return Me.payloadField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.payloadField, value))) Then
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
    ''' Message contract for the purchase operation. With IsWrapped off, no extra wrapper element is
    ''' added, so Body is written directly inside the SOAP body under the name PurchasePINDebit.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PurchasePINDebitRequest
        
        ''' <summary>
        ''' The element name and namespace here define the operation element on the wire; changing
        ''' either changes what the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PurchasePINDebit", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequestBody
        
        ''' <summary>
        ''' A parameterless constructor is needed so the message serializer can create the object
        ''' before filling Body.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body as is; passing Nothing yields a message with no body element.
        ''' </summary>
        Public Sub New(ByVal Body As libLockdown.TALSALIADebitTimeProxy.PurchasePINDebitRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Parameters of a PIN-debit purchase. Order 0 to 10 fixes element sequence to match the
    ''' constructor's argument order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PurchasePINDebitRequestBody
        
        ''' <summary>
        ''' String members use EmitDefaultValue off, so a Nothing value is left out instead of
        ''' written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public encryptedAnswer As String
        
        ''' <summary>
        ''' Value-type members have no EmitDefaultValue setting and are therefore always written,
        ''' e.g. an emailCode of 0 still produces an element with 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public emailCode As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public TALSALIAAuthToken As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Endpoint As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public siteId As String
        
        ''' <summary>
        ''' Serialized as the enum's name, so a value with no matching named member cannot be
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts
        
        ''' <summary>
        ''' Always sent; a caller that never assigns it sends the default Guid.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public customerTransactionId As System.Guid
        
        ''' <summary>
        ''' Always written; an unassigned purchaseDate goes out as Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public purchaseDate As Date
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public residentId As String
        
        ''' <summary>
        ''' Integers are sent as is; no range check is made here, so zero or negative amounts pass
        ''' through to the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public amount As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public paymentType As Integer
        
        ''' <summary>
        ''' Used by the serializer; every field keeps its type default until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument into the field of the same name, in the same order as the
        ''' DataMember Order values, so positional callers must match that sequence.
        ''' </summary>
        Public Sub New(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal productId As libLockdown.TALSALIADebitTimeProxy.TALSALIAProducts, ByVal customerTransactionId As System.Guid, ByVal purchaseDate As Date, ByVal residentId As String, ByVal amount As Integer, ByVal paymentType As Integer)
            MyBase.New
            Me.encryptedAnswer = encryptedAnswer
            Me.emailCode = emailCode
            Me.TALSALIAAuthToken = TALSALIAAuthToken
            Me.Endpoint = Endpoint
            Me.siteId = siteId
            Me.productId = productId
            Me.customerTransactionId = customerTransactionId
            Me.purchaseDate = purchaseDate
            Me.residentId = residentId
            Me.amount = amount
            Me.paymentType = paymentType
        End Sub
    End Class
End Namespace
