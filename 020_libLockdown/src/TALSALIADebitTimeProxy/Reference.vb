' Defines the data contracts a WCF client uses to read a booking reply from a service in the
' "Book" XML namespace, mapped by DataContractSerializer. The outer response carries a request
' Guid and a wrapper. The wrapper holds a status code, messages and a generic payload. The payload
' extends a base payload (requestId, status, message) with a data object that splits records into
' successful and failed arrays of Data subtypes. Each data member setter raises PropertyChanged
' only when the stored value differs, and element order on the wire follows the serializer's rule:
' base-class members first, then members without Order alphabetically, then members by ascending
' Order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' Top-level response contract. The Name and Namespace must match the service's XML exactly or
    ''' the element will not bind. The KnownType list lets the deserializer accept the three listed
    ''' derived types, identified by xsi:type, wherever this base type is declared. A derived type
    ''' left off the list fails to deserialize. Neither member sets Order, so they go out
    ''' alphabetically: requestId, then response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSu"& _ 
        "ccessDataFailureData", [Namespace]:="Book"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfSuccessDataFailureData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIABookInmatesResponse))>  _
    Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any elements the serializer could not map to a member, so they are written back
        ''' unchanged if this object is serialized again. NonSerialized keeps it out of
        ''' formatter-based serialization enabled by SerializableAttribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Not marked OptionalField, and its member is IsRequired. A reply without requestId
        ''' therefore throws a SerializationException, and an unset Guid is still written.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' OptionalField affects only formatter-based deserialization, letting an older stream
        ''' without this field load. DataContract behaviour comes from the DataMember attribute on
        ''' the property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        
        '''<summary>
        '''Gets or sets the data contract extension.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Plain pass-through with no change check, so assigning ExtensionData never raises
                ' PropertyChanged.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired works both ways: the element is always emitted, and its absence on input
        ''' throws during deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property requestId() As System.Guid
            Get
                Return Me.requestIdField
            End Get
            Set
                ' Guid compares by value, so assigning the id it already holds is a no-op and
                ' raises nothing.
                If (Me.requestIdField.Equals(value) <> true) Then
                    Me.requestIdField = value
                    Me.RaisePropertyChanged("requestId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false drops the element when response is Nothing. A reply without it
        ''' deserializes with response left as Nothing, so callers must check before reading the
        ''' wrapper.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
            Get
                Return Me.responseField
            End Get
            Set
                ' Compared by reference. Assigning the same wrapper instance is ignored, but a
                ' different instance with equal content counts as a change. Editing properties
                ' inside the wrapper raises nothing here.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent field, which RaisePropertyChanged
        ''' reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter in this class and Protected so derived contracts can raise the
        ''' same event. The string passed must match the property name exactly, or bindings
        ''' listening for that property will miss the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate to a local first, so the null test and the call use the same
            ' value even if a handler unsubscribes on another thread in between.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and the notification is skipped.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book")>  _
    Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Wrapper around the generic payload. Its members go out as message, payload and
        ''' statusCode (no Order, so alphabetical), then error_message (Order 3). This ExtensionData
        ''' keeps unmatched elements at wrapper level only; the payload holds its own.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional text. A missing element leaves it Nothing on input, and Nothing is not emitted
        ''' on output.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Holds the payload, whose own required members (requestId, status) are checked when it is
        ''' read, so a payload element that lacks them fails the whole reply.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIAGenericRestPayloadOfSuccessDataFailureData
        
        ''' <summary>
        ''' The one required member of the wrapper. With no OptionalField and IsRequired set, a
        ''' reply lacking statusCode is rejected.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes1
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private error_messageField As String
        
        '''<summary>
        '''Gets or sets the data contract extension.
        '''</summary>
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
                ' Two distinct string instances with the same text fail this reference test.
                ' Setting an equal but separate message still stores it and raises the event.
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIAGenericRestPayloadOfSuccessDataFailureData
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
        ''' Always written, even at its default value, because IsRequired prevents omission.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes1
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Uses Equals rather than reference identity, so reassigning the current code
                ' raises nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places error_message after the three unordered members. Only relative order
        ''' matters, so the unused numbers 1 and 2 have no effect.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property error_message() As String
            Get
                Return Me.error_messageField
            End Get
            Set
                ' Setting Nothing clears the text and, if it held a value, raises the event. The
                ' element is then left out of the output.
                If (Object.ReferenceEquals(Me.error_messageField, value) <> true) Then
                    Me.error_messageField = value
                    Me.RaisePropertyChanged("error_message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each root contract has its own event, so subscribers to the wrapper see only wrapper
        ''' properties, not changes inside the payload.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABookInmatesResponse", [Namespace]:="Book")>  _
    Public Class TALSALIABookInmatesResponse
        Inherits TALSALIAInmateAPIResponseOfSuccessDataFailureData
        
        ''' <summary>
        ''' Adds failure detail to the inherited response. It is written after all inherited members
        ''' and left out when Nothing. Because this class declares no RaisePropertyChanged, the call
        ''' in its setter resolves to the one in its base chain.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIABookInmatesFailureResponse
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FailureResponse() As TALSALIABookInmatesFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                ' Replacing the failure object with a new instance raises FailureResponse even if
                ' its content is identical.
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Book")>  _
    Public Class TALSALIAGenericRestPayloadOfSuccessDataFailureData
        Inherits TALSALIABaseRestPayload
        
        ''' <summary>
        ''' Members of TALSALIABaseRestPayload are written first, so data follows requestId, status
        ''' and message on the wire. data is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As TALSALIAResponseDataOfSuccessDataFailureData
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As TALSALIAResponseDataOfSuccessDataFailureData
            Get
                Return Me.dataField
            End Get
            Set
                ' Raised through the base payload's RaisePropertyChanged, so one PropertyChanged
                ' event carries both data changes and the base header's changes.
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseRestPayload", [Namespace]:="Book"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericRestPayloadOfSuccessDataFailureData))>  _
    Public Class TALSALIABaseRestPayload
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Shared header for payloads. KnownType lets the generic payload stand in wherever this
        ''' type is declared. Wire order: requestId then status (unordered, alphabetical), then
        ''' message (Order 2).
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required on input. A payload without requestId fails to load.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' Defaults to 0. Being required, an unset status is sent as 0 rather than omitted.
        ''' </summary>
        Private statusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        '''<summary>
        '''Gets or sets the data contract extension.
        '''</summary>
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
                ' Guid value comparison: reassigning the same id does nothing.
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
                ' Integer Equals: setting 200 twice in a row stores it and raises status only the
                ' first time.
                If (Me.statusField.Equals(value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 puts message after the unordered requestId and status, and it is omitted when
        ''' Nothing.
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
        ''' Protected so the generic payload subclass can raise data changes on this same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseDataOfSuccessDataFailureData", [Namespace]:="Book")>  _
    Public Class TALSALIAResponseDataOfSuccessDataFailureData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Splits result records into two arrays. On the wire, successful (unordered) precedes
        ''' failed (Order 1).
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing is omitted on output, but an empty array is not a default value and is written
        ''' as an empty element. After a round trip, Nothing and empty therefore stay distinct.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As SuccessData
        
        ''' <summary>
        ''' Declared element type is FailureData; a missing element leaves the array Nothing rather
        ''' than empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As FailureData
        
        '''<summary>
        '''Gets or sets the data contract extension.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As SuccessData()
            Get
                Return Me.successfulField
            End Get
            Set
                ' Reference check on the array itself. Replacing an element inside the current
                ' array raises nothing; assign a new array to notify.
                If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As FailureData()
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FailureData", [Namespace]:="Book")>  _
    Public Class FailureData
        Inherits Data
        
        ''' <summary>
        ''' Extends Data with a failure reason. Its members follow all of Data's, with
        ''' failureMessage (unordered) before failureCode (Order 1).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureMessageField As String
        
        ''' <summary>
        ''' Required, so a failure entry without a code fails to load, and an unset code is sent as
        ''' 0.
        ''' </summary>
        Private failureCodeField As Integer
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property failureMessage() As String
            Get
                Return Me.failureMessageField
            End Get
            Set
                ' Raised through the RaisePropertyChanged inherited from Data, so one subscription
                ' to a FailureData sees both its own and the inherited record fields.
                If (Object.ReferenceEquals(Me.failureMessageField, value) <> true) Then
                    Me.failureMessageField = value
                    Me.RaisePropertyChanged("failureMessage")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="Book"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(FailureData)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SuccessData))>  _
    Public Class Data
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Record shared by success and failure entries. KnownType lets the two subtypes appear
        ''' where this contract is declared. Wire order: firstName and middleName (unordered,
        ''' alphabetical), then lastName through facilityId by Order 2 to 12.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The string fields are optional. Nothing is omitted on output, and a missing element
        ''' stays Nothing on input.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private firstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private middleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private docidField As String
        
        ''' <summary>
        ''' Required Date. An unset value is DateTime's minimum and is still written.
        ''' </summary>
        Private dateOfBirthField As Date
        
        ''' <summary>
        ''' Required integer. Its absence on input throws, and when unset it goes out as 0.
        ''' </summary>
        Private locationIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private locationField As String
        
        ''' <summary>
        ''' Required Boolean, so False is written explicitly rather than dropped.
        ''' </summary>
        Private enabledField As Boolean
        
        ''' <summary>
        ''' Optional; omitted on output when Nothing, and left Nothing when absent on input.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private passcodeField As String
        
        ''' <summary>
        ''' Required like dateOfBirth, so it is always present in the output.
        ''' </summary>
        Private bookedInDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        ''' <summary>
        ''' Required integer and the highest-ordered member of Data.
        ''' </summary>
        Private facilityIdField As Integer
        
        '''<summary>
        '''Gets or sets the data contract extension.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.firstNameField, value) <> true) Then
                    Me.firstNameField = value
                    Me.RaisePropertyChanged("firstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property middleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.middleNameField, value) <> true) Then
                    Me.middleNameField = value
                    Me.RaisePropertyChanged("middleName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 is the lowest explicit order here, so lastName comes right after the two
        ''' unordered name fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.lastNameField, value) <> true) Then
                    Me.lastNameField = value
                    Me.RaisePropertyChanged("lastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property docid() As String
            Get
                Return Me.docidField
            End Get
            Set
                If (Object.ReferenceEquals(Me.docidField, value) <> true) Then
                    Me.docidField = value
                    Me.RaisePropertyChanged("docid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 follows docid (Order 4). IsRequired keeps it on the wire even for the default
        ''' date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property dateOfBirth() As Date
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                ' DateTime.Equals compares ticks only. A value with the same ticks but a different
                ' Kind counts as unchanged, is not stored, and raises nothing.
                If (Me.dateOfBirthField.Equals(value) <> true) Then
                    Me.dateOfBirthField = value
                    Me.RaisePropertyChanged("dateOfBirth")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property locationId() As Integer
            Get
                Return Me.locationIdField
            End Get
            Set
                If (Me.locationIdField.Equals(value) <> true) Then
                    Me.locationIdField = value
                    Me.RaisePropertyChanged("locationId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.locationField, value) <> true) Then
                    Me.locationField = value
                    Me.RaisePropertyChanged("location")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property enabled() As Boolean
            Get
                Return Me.enabledField
            End Get
            Set
                ' Raises enabled only on a real flip from True to False or back.
                If (Me.enabledField.Equals(value) <> true) Then
                    Me.enabledField = value
                    Me.RaisePropertyChanged("enabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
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
        ''' Order 10 places it after passcode and before siteId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property bookedInDate() As Date
            Get
                Return Me.bookedInDateField
            End Get
            Set
                ' Same ticks-only comparison as dateOfBirth, so a change of Kind alone is ignored.
                If (Me.bookedInDateField.Equals(value) <> true) Then
                    Me.bookedInDateField = value
                    Me.RaisePropertyChanged("bookedInDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property siteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.siteIdField, value) <> true) Then
                    Me.siteIdField = value
                    Me.RaisePropertyChanged("siteId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The highest Order, so facilityId is Data's last element; FailureData's own members
        ''' follow it because subclass members come after base members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property facilityId() As Integer
            Get
                Return Me.facilityIdField
            End Get
            Set
                If (Me.facilityIdField.Equals(value) <> true) Then
                    Me.facilityIdField = value
                    Me.RaisePropertyChanged("facilityId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Also reached from FailureData's setters, which inherit this method, so its event reports
        ''' the subclass's property names too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
