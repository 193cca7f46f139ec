' Describes, as DataContractSerializer contracts in the "Update" XML namespace, the reply to an
' inmate update call; each class maps to a wire name without its trailing digit. A wrapper carries
' a status code, messages and a payload. The payload takes requestId, status and message from its
' base and adds a data object whose successful and failed arrays hold per-record items built on
' Data2, and FailureData2 adds a failure message and code. TALSALIAUpdateInmatesResponse and the
' CPCAPI failure envelope attach failure detail. Each data-member setter skips both the assignment
' and the PropertyChanged notification when the new value matches the stored one.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update")>  _
    Partial Public Class TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming XML elements that match no data member, so writing the object back out
        ''' reproduces them. NonSerialized keeps this field out of formatter-based serialization,
        ''' which applies because the class is also marked Serializable.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, leaving it Nothing. It has no effect on the XML contract, where EmitDefaultValue
        ''' and IsRequired govern absence.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIAGenericRestPayloadOfSuccessDataFailureData2
        
        ''' <summary>
        ''' Unlike its neighbours this field has no OptionalField, and the property is IsRequired. A
        ''' message without a statusCode element therefore makes DataContractSerializer throw
        ''' instead of filling in a default.
        ''' </summary>
        Private statusCodeField As TALSALIAResponseCodes3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private error_messageField As String
        
        ''' <summary>
        ''' Raised synchronously from inside the setters through RaisePropertyChanged, on whatever
        ''' thread assigned the property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The serializer fills this during a read. The setter assigns without comparing and never
        ''' raises PropertyChanged, unlike the data-member setters.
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
        ''' EmitDefaultValue false drops a Nothing message from the XML instead of writing it as
        ''' nil. Members without an Order come first and alphabetically, so this type writes
        ''' message, payload, statusCode, then error_message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                ' Comparison is by reference. Assigning a different String instance with the same
                ' text still stores it and raises "message", while assigning the same instance, or
                ' Nothing over Nothing, does neither.
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property payload() As TALSALIAGenericRestPayloadOfSuccessDataFailureData2
            Get
                Return Me.payloadField
            End Get
            Set
                ' Replacing the payload raises "payload". Changes made inside the existing payload
                ' object raise only that object's own PropertyChanged, not this one.
                If (Object.ReferenceEquals(Me.payloadField, value) <> true) Then
                    Me.payloadField = value
                    Me.RaisePropertyChanged("payload")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property statusCode() As TALSALIAResponseCodes3
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' The field is compared with Equals rather than by reference, so assigning the
                ' code already held raises nothing.
                If (Me.statusCodeField.Equals(value) <> true) Then
                    Me.statusCodeField = value
                    Me.RaisePropertyChanged("statusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 is the only explicit order in this class, which places error_message after the
        ''' three unordered members. A reply that omits it leaves the property Nothing.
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
        
        ''' <summary>
        ''' Every setter in this class funnels through here. RaiseEvent does nothing when no handler
        ''' is attached, so on an object with no subscribers the setters only store values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAUpdateInmatesResponse", [Namespace]:="Update")>  _
    Partial Public Class TALSALIAUpdateInmatesResponse
        Inherits TALSALIAInmateAPIResponseOfSuccessDataFailureData2
        
        ''' <summary>
        ''' FailureResponse is the only member this class declares. Its other members and
        ''' RaisePropertyChanged come from the base type, and DataContractSerializer writes base
        ''' members before this one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FailureResponseField As TALSALIAUpdateInmatesFailureResponse
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FailureResponse() As TALSALIAUpdateInmatesFailureResponse
            Get
                Return Me.FailureResponseField
            End Get
            Set
                ' A reference check, so handing in the same failure object again raises nothing,
                ' and edits inside it are not reported here.
                If (Object.ReferenceEquals(Me.FailureResponseField, value) <> true) Then
                    Me.FailureResponseField = value
                    Me.RaisePropertyChanged("FailureResponse")
                End If
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update")>  _
    Partial Public Class TALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits TALSALIABaseRestPayload2
        
        ''' <summary>
        ''' In XML this element follows the base type's requestId, status and message, because
        ''' members of a base class are written before those of a derived one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As TALSALIAResponseDataOfSuccessDataFailureData2
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property data() As TALSALIAResponseDataOfSuccessDataFailureData2
            Get
                Return Me.dataField
            End Get
            Set
                ' Notifies through RaisePropertyChanged inherited from TALSALIABaseRestPayload2,
                ' so subscribers of that base PropertyChanged event receive "data".
                If (Object.ReferenceEquals(Me.dataField, value) <> true) Then
                    Me.dataField = value
                    Me.RaisePropertyChanged("data")
                End If
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseRestPayload", [Namespace]:="Update"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericRestPayloadOfSuccessDataFailureData2))>  _
    Partial Public Class TALSALIABaseRestPayload2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' KnownType lets a member declared as this base type carry a
        ''' TALSALIAGenericRestPayloadOfSuccessDataFailureData2 instance, marked on the wire with
        ''' xsi:type.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Guid is a value type, so requestId is written even when never assigned. Being
        ''' IsRequired, its absence on read is an error rather than a default.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' An unset status is written as 0, so a 0 on the wire cannot be told apart from a value
        ''' that was never assigned.
        ''' </summary>
        Private statusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' requestId and status carry no Order, so they precede message (Order 2) in alphabetical
        ''' order. The XML therefore reads requestId, status, message, followed by data in the
        ''' derived payload.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                ' Integer.Equals compares values. For example, going from 200 to 200 raises
                ' nothing, while going from 200 to 500 stores 500 and raises "status".
                If (Me.statusField.Equals(value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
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
        ''' Protected so the derived generic payload can report its data property through the single
        ''' PropertyChanged event declared here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseDataOfSuccessDataFailureData", [Namespace]:="Update")>  _
    Partial Public Class TALSALIAResponseDataOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing and an empty array differ on the wire. Nothing is omitted because of
        ''' EmitDefaultValue false, while an empty array is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As SuccessData2
        
        ''' <summary>
        ''' Order 1 places failed after the unordered successful element. Its elements are
        ''' FailureData2 items carrying the shared Data2 fields plus a failure message and code.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As FailureData2
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As SuccessData2()
            Get
                Return Me.successfulField
            End Get
            Set
                ' Only assigning a different array raises "successful". Replacing an element
                ' inside the current array, such as successful(0), goes unreported.
                If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As FailureData2()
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FailureData", [Namespace]:="Update")>  _
    Partial Public Class FailureData2
        Inherits Data2
        
        ''' <summary>
        ''' With no Order, failureMessage precedes failureCode (Order 1). Both come after every
        ''' Data2 member, since base members are written first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureMessageField As String
        
        ''' <summary>
        ''' This field has no OptionalField, matching the IsRequired rule on failureCode below.
        ''' </summary>
        Private failureCodeField As TALSALIAResponseCodes3
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property failureMessage() As String
            Get
                Return Me.failureMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.failureMessageField, value) <> true) Then
                    Me.failureMessageField = value
                    Me.RaisePropertyChanged("failureMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A failed record whose XML lacks failureCode cannot be read. A code never assigned is
        ''' still written, using the field's default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property failureCode() As TALSALIAResponseCodes3
            Get
                Return Me.failureCodeField
            End Get
            Set
                ' Compared with Equals, so reassigning the current code stores nothing and raises
                ' no event.
                If (Me.failureCodeField.Equals(value) <> true) Then
                    Me.failureCodeField = value
                    Me.RaisePropertyChanged("failureCode")
                End If
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="Update"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(FailureData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SuccessData2))>  _
    Partial Public Class Data2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Data2 holds the per-record fields shared by successful and failed items. Its KnownType
        ''' entries let a member declared as Data2 receive a FailureData2 or SuccessData2 marked
        ''' with xsi:type.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The string members of Data2 are all optional. Each is left out of the XML when Nothing
        ''' and stays Nothing when absent on read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private docidField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private firstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private middleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lastNameField As String
        
        ''' <summary>
        ''' Date is a value type, so dateOfBirth is always written, using the default Date value
        ''' when never assigned, and it must be present on read.
        ''' </summary>
        Private dateOfBirthField As Date
        
        ''' <summary>
        ''' locationId, like facilityId, is a required Integer, so an unset value goes out as 0.
        ''' </summary>
        Private locationIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private locationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private passcodeField As String
        
        Private bookedInDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        Private facilityIdField As Integer
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' apin, docid, firstName and middleName have no Order and so come first alphabetically,
        ''' followed by lastName (4) through facilityId (11). Full XML order: apin, docid,
        ''' firstName, middleName, lastName, dateOfBirth, locationId, location, passcode,
        ''' bookedInDate, siteId, facilityId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property dateOfBirth() As Date
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                ' DateTime.Equals compares ticks only. Assigning the same clock time with a
                ' different Kind, such as Utc over Local, counts as equal, so the field keeps its
                ' old Kind and no event fires.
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
                ' Value comparison: setting locationId from 7 to 7 raises nothing, while setting
                ' it from 7 to 9 stores 9 and raises "locationId".
                If (Me.locationIdField.Equals(value) <> true) Then
                    Me.locationIdField = value
                    Me.RaisePropertyChanged("locationId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' location and locationId are independent members. Setting one never updates or checks the
        ''' other.
        ''' </summary>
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
        
        ''' <summary>
        ''' passcode is an optional string member. It is omitted from the XML when Nothing and
        ''' compared by reference like the other strings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property bookedInDate() As Date
            Get
                Return Me.bookedInDateField
            End Get
            Set
                ' Same tick-only comparison as dateOfBirth: a change of Kind alone is neither
                ' stored nor reported.
                If (Me.bookedInDateField.Equals(value) <> true) Then
                    Me.bookedInDateField = value
                    Me.RaisePropertyChanged("bookedInDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property facilityId() As Integer
            Get
                Return Me.facilityIdField
            End Get
            Set
                ' Integer value comparison, as with locationId. An unset facilityId goes out as 0
                ' because the member is required.
                If (Me.facilityIdField.Equals(value) <> true) Then
                    Me.facilityIdField = value
                    Me.RaisePropertyChanged("facilityId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected so FailureData2 can report its own members through the event declared here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAUpdateInmatesFailureResponse))>  _
    Partial Public Class CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Failure envelope holding a requestId and a nested response. KnownType admits
        ''' TALSALIAUpdateInmatesFailureResponse in place of this type.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required and always written, as in the base payload. Setting it to the Guid it already
        ''' holds raises nothing.
        ''' </summary>
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' The nested failure response is optional. It is omitted when Nothing and compared by
        ''' reference in the setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
            Get
                Return Me.responseField
            End Get
            Set
                ' Only assigning a different object raises "response". Changes inside the current
                ' one are reported, if at all, by that object.
                If (Object.ReferenceEquals(Me.responseField, value) <> true) Then
                    Me.responseField = value
                    Me.RaisePropertyChanged("response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as the other classes: with no subscribers RaiseEvent does nothing, so
        ''' setters only store values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
