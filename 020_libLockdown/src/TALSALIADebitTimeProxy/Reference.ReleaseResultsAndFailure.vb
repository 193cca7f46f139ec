' Data-contract classes for a service response, serialized as XML elements in the "Release"
' contract namespace, except the last class, which is in "Update". On the success side, a result
' object holds two arrays, one of SuccessData1 and one of FailureData1. SuccessData1 extends
' Data1, so it inherits the failure message and code fields as well as the change-notification
' plumbing. The failure side is a chain: an envelope holds a response, the response holds an
' output, and the output holds a payload wrapper. Each setter stores the value and raises
' PropertyChanged only when the new value differs from the old one. ExtensionData keeps
' unrecognized elements so they survive a read-then-write round trip.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' Top-level result contract named "TALSALIAResponseDataOfSuccessDataFailureData" in "Release".
    ''' It carries the successful items and the failed items as separate arrays. Neither array is
    ''' required, so a message containing only one of the two lists still deserializes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseDataOfSuccessDataFailureData", [Namespace]:="Release")>  _
    Public Class TALSALIAResponseDataOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the data contract serializer found but could not map to a member, and
        ''' writes them back on serialization. NonSerialized only affects runtime (formatter)
        ''' serialization, which skips this field, so extension data is not kept on that path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept a stream that lacks this field,
        ''' leaving the field Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private successfulField() As SuccessData1
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failedField() As FailureData1
        
        ''' <summary>
        ''' Raised synchronously by RaisePropertyChanged from each data-member setter, with the
        ''' property's contract name as the argument.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Backing store for IExtensibleDataObject. The setter raises no change notification,
        ''' because the serializer, not application code, normally assigns it.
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
        ''' EmitDefaultValue false means a Nothing array writes no element at all. An empty array is
        ''' not the default value, so it is written as an empty element. Because this member has no
        ''' Order, it is written before "failed".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property successful() As SuccessData1()
            Get
                Return Me.successfulField
            End Get
            Set
                ' The check uses reference identity. Assigning the same array instance after
                ' editing its elements in place raises no event, while assigning a new array with
                ' identical contents does.
                If (Object.ReferenceEquals(Me.successfulField, value) <> true) Then
                    Me.successfulField = value
                    Me.RaisePropertyChanged("successful")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 puts this element after "successful" on output. On input, the serializer expects
        ''' the elements in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property failed() As FailureData1()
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
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so no null check is needed.
        ''' Handlers run on the caller's thread before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract "SuccessData" in "Release". Because it inherits Data1, the serializer writes
    ''' Data1's members (failureMessage, then failureCode) first, followed by this class's members.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SuccessData", [Namespace]:="Release")>  _
    Public Class SuccessData1
        Inherits Data1
        
        ''' <summary>
        ''' Backing field for the required id. Value-type fields start at 0 until assigned.
        ''' </summary>
        Private idField As Integer
        
        Private transIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private apinField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private siteIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outletField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payTypeField As String
        
        Private statusCodeField As Integer
        
        ''' <summary>
        ''' IsRequired means reading a SuccessData element without an id child throws a
        ''' SerializationException. Writing always emits id, even when it is 0, because
        ''' EmitDefaultValue keeps its default of true.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Equals on an Integer compares values, so assigning the current number again
                ' raises no event.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    ' RaisePropertyChanged and the PropertyChanged event are inherited from Data1,
                    ' so subscribers attached through the base type also see changes to these
                    ' members.
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' id and transId both lack an Order, so they sort alphabetically ahead of the ordered
        ''' members. The resulting element order after the base members is: id, transId, apin(2),
        ''' siteId(3), outlet(4), payType(5), statusCode(6). transId is also required, and
        ''' Guid.Empty is written rather than omitted.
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
        ''' When apin is Nothing, no element is written. An empty string is not Nothing, so it is
        ''' still emitted as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property apin() As String
            Get
                Return Me.apinField
            End Get
            Set
                ' The comparison is by reference, not by text. A different String instance holding
                ' the same characters is stored and raises the event again.
                If (Object.ReferenceEquals(Me.apinField, value) <> true) Then
                    Me.apinField = value
                    Me.RaisePropertyChanged("apin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property outlet() As String
            Get
                Return Me.outletField
            End Get
            Set
                If (Object.ReferenceEquals(Me.outletField, value) <> true) Then
                    Me.outletField = value
                    Me.RaisePropertyChanged("outlet")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 places payType after outlet. Like the other strings here, it is omitted when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property payType() As String
            Get
                Return Me.payTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.payTypeField, value) <> true) Then
                    Me.payTypeField = value
                    Me.RaisePropertyChanged("payType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 makes statusCode the last element of a SuccessData. Being required, its absence
        ''' on read fails deserialization, and 0 is still written on output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
    End Class
    
    ''' <summary>
    ''' Base contract "Data" in "Release". The KnownType entries let an element declared as Data
    ''' arrive as FailureData1 or SuccessData1 and be deserialized as that runtime type.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Data", [Namespace]:="Release"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(FailureData1)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SuccessData1))>  _
    Public Class Data1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional string. It stays Nothing when the element is absent from the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private failureMessageField As String
        
        Private failureCodeField As Integer
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' Omitted on output when Nothing. With no Order, it precedes failureCode.
        ''' </summary>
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
        ''' Required and written even when 0. Order 1 places it after failureMessage, and in derived
        ''' types it precedes all subclass members.
        ''' </summary>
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
        
        ''' <summary>
        ''' Protected so that subclasses such as SuccessData1 can raise this instance's
        ''' PropertyChanged event, which VB does not allow a derived class to do directly.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Failure envelope in the "Release" namespace. KnownType allows the subtype
    ''' TALSALIAReleaseInmatesFailureResponse wherever this type is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAReleaseInmatesFailureResponse))>  _
    Public Class CPCAPIFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives unknown child elements of the envelope so they can be re-emitted unchanged.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for the required request identifier.
        ''' </summary>
        Private requestIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' Required and always written. A Guid.Empty value is emitted as an all-zero GUID, not
        ''' skipped.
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
        ''' Omitted when Nothing. Its setter uses reference comparison, so replacing it with an
        ''' equal but distinct object still raises the event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Failure response body in "Release". With no Order on any member, the elements are written
    ''' alphabetically: data, isBoom, isServer, output.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release")>  _
    Public Class TALSALIAFailureResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dataField As String
        
        ''' <summary>
        ''' Required boolean. Its default of False is still serialized.
        ''' </summary>
        Private isBoomField As Boolean
        
        Private isServerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private outputField As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' Optional string. It is omitted when Nothing and raises a change event only on a
        ''' reference change.
        ''' </summary>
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
        ''' IsRequired makes a missing isBoom element a deserialization error, and False is always
        ''' written because EmitDefaultValue stays true.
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
        ''' Same rules as isBoom: required on read and always written, including when False.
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
        ''' Omitted when Nothing. This property links the failure body to its output object, which
        ''' carries a status code and the payload.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property output() As TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Output contract in "Release". statusCode comes first, followed by the optional payload at
    ''' Order 1.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Release")>  _
    Public Class TALSALIAFailureResponseOutputOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private statusCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private payloadField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' Required integer, serialized even when 0. Assigning the same value raises no event.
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
        ''' Order 1 writes payload after statusCode. A Nothing payload writes no element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property payload() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData1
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base response contract in the "Update" namespace, not "Release". Because the namespace
    ''' differs, its elements do not match "Release" instances. The KnownType entries allow the
    ''' three listed subtypes wherever this type is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData", [Namespace]:="Update"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAGenericInmateAPIResponseOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAInmateAPIResponseOfSuccessDataFailureData2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(TALSALIAUpdateInmatesResponse))>  _
    Public Class TALSALIABaseInmateAPIResponseOfTALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private requestIdField As System.Guid
        
        ''' <summary>
        ''' Typed with the wrapper class whose name ends in 2, a different CLR type from the one
        ''' ending in 1 used by the "Release" output above.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private responseField As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' Required and always written. Missing on read throws, and Guid.Empty is still emitted.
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
        ''' Omitted from output when Nothing. With no Order, it follows requestId alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property response() As TALSALIARestPayloadWrapperOfTALSALIAGenericRestPayloadOfSuccessDataFailureData2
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
        
        ''' <summary>
        ''' Raised synchronously. With no subscribers attached, the call has no effect.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
