' Defines the data contracts that DataContractSerializer uses to read and write three groups of
' XML messages: Data3 and TALSALIAInmateBalanceFailureResponse in the InmateBalance namespace, the
' TALSALIABaseTransactionResponse1 family in Refund, and the TALSALIAEnableInmatesResponse family
' in Enable. Each class keeps its state in private fields behind public properties whose
' DataMember attributes set element order, which elements must be present and which are left out
' when null or default. Each setter compares the incoming value with the stored one and raises
' PropertyChanged only on a change. Each class that derives directly from Object also keeps
' unrecognised incoming elements so they are written back out on reserialization. KnownType lists
' on the base classes let a member typed as a base class carry any listed subclass on the wire.
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="InmateBalance"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Data3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized applies only to the Serializable (formatter) path, which copies private
        ''' fields; DataContractSerializer ignores this field and fills it through the
        ''' IExtensibleDataObject interface instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' apin is read and written as-is; its meaning is not decided by anything in this class.
        ''' </summary>
        Private apinField As Integer
        
        Private balanceField As Double
        
        ''' <summary>
        ''' Holds elements present in an incoming "Data" message that this contract does not
        ''' declare, so serializing the same instance again writes them back unchanged;
        ''' Browsable(false) keeps it out of property grids.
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
        ''' Neither apin nor balance has an Order, so they are written alphabetically (ordinal):
        ''' apin first, then balance. IsRequired means a message missing either element fails to
        ''' deserialize, and both are always written, including zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property apin() As Integer
            Get
                Return Me.apinField
            End Get
            Set
                ' Value-type comparison through Equals; assigning the current value again stores
                ' nothing and raises no event, so listeners only hear about real changes.
                If (Me.apinField.Equals(value) <> true) Then
                    Me.apinField = value
                    Me.RaisePropertyChanged("apin")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because balance is required, a default of 0.0 is still emitted on the wire rather than
        ''' dropped, so a receiver cannot tell "no balance sent" from zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property balance() As Double
            Get
                Return Me.balanceField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so setting
                ' balance from NaN to NaN, or from 0.0 to -0.0, leaves the field and listeners
                ' untouched; in the second case the old zero's sign is kept.
                If (Me.balanceField.Equals(value) <> true) Then
                    Me.balanceField = value
                    Me.RaisePropertyChanged("balance")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with the hidden PropertyChangedEvent field that RaisePropertyChanged
        ''' reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only by the setters, after the field already holds the new value, so a handler
        ''' reading the property sees the updated state.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler list is copied to a local before the null test so that, if the last
            ' handler is removed on another thread between the test and the call, the invocation
            ' still uses the non-null snapshot.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateBalanceFailureResponse", [Namespace]:="InmateBalance"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateBalanceFailureResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in Data3: unknown InmateBalance elements are held here for round-tripping.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A plain Integer, so this response's status is not tied to the TALSALIAResponseCodes
        ''' types used by the Refund and Enable contracts.
        ''' </summary>
        Private statusCodeField As Integer
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept data that lacks this field without
        ''' throwing; it has no effect on DataContractSerializer, which follows the DataMember
        ''' settings below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private error_messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private validationField As TALSALIAInmateBalanceFailureResponseValidation
        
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
        ''' Unordered members come first, so the element sequence is statusCode, then error_message
        ''' (Order 1), message (Order 2) and validation (Order 3); statusCode must always be
        ''' present, even when zero.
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
        ''' With EmitDefaultValue false, a Nothing error_message produces no element at all; an
        ''' empty string is not the default and is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property error_message() As String
            Get
                Return Me.error_messageField
            End Get
            Set
                ' Strings are compared by reference, not content: assigning a different string
                ' instance with the same text still replaces the field and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.error_messageField, value) <> true) Then
                    Me.error_messageField = value
                    Me.RaisePropertyChanged("error_message")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' A Nothing validation is omitted from the message; when present it is written as a nested
        ''' element containing source and keys.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property validation() As TALSALIAInmateBalanceFailureResponseValidation
            Get
                Return Me.validationField
            End Get
            Set
                ' Reference comparison means replacing the validation object with an equal-looking
                ' new instance always raises the event, while editing the existing instance's
                ' members raises it only on that inner object.
                If (Object.ReferenceEquals(Me.validationField, value) <> true) Then
                    Me.validationField = value
                    Me.RaisePropertyChanged("validation")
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateBalanceFailureResponseValidation", [Namespace]:="InmateBalance"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateBalanceFailureResponseValidation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unknown elements found inside the validation element so they survive a
        ''' read-then-write cycle.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private sourceField As String
        
        ''' <summary>
        ''' Typed as ArrayOfString so the list is written as repeated "string" item elements rather
        ''' than with the default List element naming.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private keysField As ArrayOfString
        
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
        ''' source has no Order and so precedes keys (Order 1); it is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property source() As String
            Get
                Return Me.sourceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.sourceField, value) <> true) Then
                    Me.sourceField = value
                    Me.RaisePropertyChanged("source")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty ArrayOfString is not Nothing and is still written as an empty keys element;
        ''' only a Nothing list is left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property keys() As ArrayOfString
            Get
                Return Me.keysField
            End Get
            Set
                ' Adding or removing strings in the current list does not pass through this
                ' setter, so such in-place edits raise no PropertyChanged; only assigning a
                ' different list instance does.
                If (Object.ReferenceEquals(Me.keysField, value) <> true) Then
                    Me.keysField = value
                    Me.RaisePropertyChanged("keys")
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="InmateBalance", ItemName:="string"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseTransactionResponse", [Namespace]:="Refund"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARefundFailureResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIARefundResponse)),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIABaseTransactionResponse1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The KnownType entries let a member declared as this base type receive a
        ''' TALSALIARefundFailureResponse or a TALSALIARefundResponse, identified by xsi:type.
        ''' Another subtype would need its own KnownType entry here to be accepted.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Required on the wire, so unlike message and error_message it has no OptionalField marker
        ''' here.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes6
        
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
        ''' message and statusCode have no Order and are written alphabetically, message first;
        ''' message is skipped when Nothing.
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
        ''' Required: an incoming Refund response without statusCode fails to deserialize, and the
        ''' value is written even when it equals the type's default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes6
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Equals on the TALSALIAResponseCodes6 value decides whether anything changes; the
                ' same value assigned twice raises one event at most.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places error_message after both unordered members; a subclass's members still
        ''' come after it regardless of their own Order values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Protected so that subclasses such as TALSALIARefundResponse raise
                ' PropertyChanged for their own properties through the same event.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARefundFailureResponse", [Namespace]:="Refund"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIARefundFailureResponse
        Inherits TALSALIABaseTransactionResponse1
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARefundResponse", [Namespace]:="Refund"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIARefundResponse
        Inherits TALSALIABaseTransactionResponse1
        
        ''' <summary>
        ''' Members declared here come after every member of TALSALIABaseTransactionResponse1, so
        ''' the full element sequence is message, statusCode, error_message, transId, refundAmount,
        ''' FailureResponse.
        ''' </summary>
        Private transIdField As System.Guid
        
        ''' <summary>
        ''' Stored as Double, so Double.Equals rules apply in the setter: a second NaN or a switch
        ''' between 0.0 and -0.0 is ignored.
        ''' </summary>
        Private refundAmountField As Double
        
        ''' <summary>
        ''' OptionalField only affects formatter deserialization; the nested failure object may be
        ''' absent on either path.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIARefundFailureResponse
        
        ''' <summary>
        ''' Required, so Guid.Empty is written as an all-zero identifier rather than omitted, and a
        ''' reply lacking transId is rejected on deserialization.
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
        
        ''' <summary>
        ''' Required with Order 1, placing refundAmount after transId; 0.0 is still emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property refundAmount() As Double
            Get
                Return Me.refundAmountField
            End Get
            Set
                If (Me.refundAmountField.Equals(value) <> true) Then
                    Me.refundAmountField = value
                    Me.RaisePropertyChanged("refundAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared as the concrete TALSALIARefundFailureResponse, so this member is read with that
        ''' contract's layout (message, statusCode, error_message); it is left out when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property FailureResponse() As TALSALIARefundFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                ' Reference comparison: assigning a fresh failure object always raises
                ' FailureResponse, even if its contents match the old one.
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfSuccessDataFailureData3)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAEnableInmatesResponse)),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Guid value field, never Nothing; an unset instance holds Guid.Empty.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' Holds the nested wrapper that carries message, payload, statusCode and error_message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        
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
        ''' Both members lack an Order, so ordinal alphabetical order applies: "requestId" sorts
        ''' before "response" because 'q' precedes 's'.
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
        ''' A Nothing response is omitted, leaving only requestId in the message body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
            Get
                Return Me.responseField
            End Get
            Set
                ' Reference comparison: replacing the wrapper raises the event, while changes made
                ' inside the existing wrapper are reported only by the wrapper itself.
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
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unknown elements inside the wrapper for round-tripping, independently of the outer
        ''' response's ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIAGenericRestPayloadOfSuccessDataFailureData3
        
        ''' <summary>
        ''' The only required member of the wrapper; the other three are optional and may be missing
        ''' from an incoming message.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes7
        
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
        ''' message, payload and statusCode share no Order and are written alphabetically, giving
        ''' message, payload, statusCode before error_message (Order 3).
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
        ''' The payload's own layout comes from TALSALIAGenericRestPayloadOfSuccessDataFailureData3;
        ''' here it is only written when not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIAGenericRestPayloadOfSuccessDataFailureData3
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
        ''' Required: a wrapper without statusCode cannot be read, and the value is written even
        ''' when it is the default of TALSALIAResponseCodes7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes7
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
        ''' Order 3 is the highest here, so error_message is always last in the wrapper and is
        ''' skipped when Nothing.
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfSuccessDataFailureData3)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAEnableInmatesResponse)),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
        Inherits TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAInmateAPIResponseOfSuccessDataFailureData", [Namespace]:="Enable"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAEnableInmatesResponse)),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAInmateAPIResponseOfSuccessDataFailureData3
        Inherits TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAEnableInmatesResponse", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAEnableInmatesResponse
        Inherits TALSALIAInmateAPIResponseOfSuccessDataFailureData3
        
        ''' <summary>
        ''' OptionalField lets formatter data lacking this field still deserialize; the DataContract
        ''' path treats it as optional through EmitDefaultValue below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIAEnableInmatesFailureResponse
        
        ''' <summary>
        ''' Base-class members come first, so the element sequence is requestId, response, then
        ''' FailureResponse; the element is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FailureResponse() As TALSALIAEnableInmatesFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                ' Raises through the inherited protected RaisePropertyChanged, so listeners
                ' attached to the base PropertyChanged event receive this property's changes too.
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAEnableInmatesFailureResponse", [Namespace]:="Enable"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TALSALIAEnableInmatesFailureResponse
        Inherits CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData3
    End Class
    
End Namespace
