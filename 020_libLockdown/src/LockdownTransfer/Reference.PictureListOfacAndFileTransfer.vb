' Defines the data contracts for the transfer service: two structures for a picture-list result
' and OFAC upload details, and a request/response class family for site file operations keyed by
' site and warehouse codes. Each type is mapped to the wire by DataContract and DataMember
' attributes. Each type also stores unrecognised incoming members in ExtensionData, so they are
' written back out on a round trip. Each data property setter raises PropertyChanged only when the
' stored value actually changes. The two base classes hold the shared members and list their
' subclasses as known types, so a member declared as the base type can carry any listed subclass.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace LockdownTransfer
    
    ''' <summary>
    ''' The wire name "ILockdownTransfer.wsGetTransactionPictureListResponse" differs from the CLR
    ''' name, so renaming this structure is safe but changing the Name argument breaks matching with
    ''' the service's messages.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsGetTransactionPictureListResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ILockdownTransferwsGetTransactionPictureListResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization, which
        ''' SerializableAttribute enables; only the data contract serializer fills and writes it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept streams that lack this field and leave
        ''' it at its default, which is Nothing for the dictionary.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        ''' <summary>
        ''' Holds members the serializer did not recognise when reading. They are emitted again when
        ''' the same instance is written out. Hidden from property grids, and its setter raises no
        ''' change event.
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
        ''' The getter hands out the dictionary itself, so adding or removing entries through it
        ''' changes this value without raising PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As System.Collections.Generic.Dictionary(Of String, String)
            Get
                Return Me.ContentField
            End Get
            Set
                ' Compares by reference, not by text or contents. Assigning a different dictionary
                ' with identical entries still raises the event. Assigning Nothing when the field
                ' is already Nothing does nothing, because ReferenceEquals(Nothing, Nothing) is
                ' True.
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Strings are compared by reference as well. A new string with the same
                ' characters, such as one built at run time, counts as a change and raises
                ' "Message".
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Value comparison via Equals: false then true stores and raises "Success", while
                ' true then true returns silently.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive Me as the sender, and the argument carries the exact property name
        ''' passed to RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Public here, unlike the Protected version in the classes, so code outside the structure
        ''' can also raise the event by name.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Shares the wire namespace of the picture-list response. The "ILockdownTransfer." prefix in
    ''' Name is part of the contract and must match the service's definition.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsOfacUploadInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ILockdownTransferwsOfacUploadInfo
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization for the same reason as the other structure's
        ''' extension data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField on each member lets older binary streams without that member still
        ''' deserialize, with strings defaulting to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        ''' <summary>
        ''' Carries a System.IO.FileInfo rather than file bytes, so what travels is whatever that
        ''' type serializes for the data contract serializer, not the file contents.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileField As System.IO.FileInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                ' Reference comparison again: the event fires for any different string instance,
                ' even one with equal text.
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property File() As System.IO.FileInfo
            Get
                Return Me.FileField
            End Get
            Set
                ' Two FileInfo objects for the same path are different references, so assigning a
                ' fresh one for the same file still raises "File".
                If (Object.ReferenceEquals(Me.FileField, value) <> true) Then
                    Me.FileField = value
                    Me.RaisePropertyChanged("File")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Each KnownType entry lets the serializer resolve that subclass when a message member is
    ''' typed as FileTransferRequestBase. A new request subclass must be added here, or it fails to
    ''' deserialize in that position.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileTransferRequestBase", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CustomerFileListRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(DeleteCustomerFileRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(LastUpgradeDateRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(DownLoadFilesRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UploadFileRequest)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdateCustomerSiteRequest))>  _
    Public Class FileTransferRequestBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Subclasses inherit this field, so unknown members of any derived request are also kept
        ''' for the round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' No OptionalField here. Both codes are marked IsRequired below, so the data contract
        ''' serializer rejects an incoming request that omits either one.
        ''' </summary>
        Private SiteCodeField As String
        
        Private WarehouseCodeField As String
        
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
        ''' IsRequired means reading a message without SiteCode throws a SerializationException
        ''' instead of leaving the property at Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SiteCode() As String
            Get
                Return Me.SiteCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SiteCodeField, value) <> true) Then
                    Me.SiteCodeField = value
                    Me.RaisePropertyChanged("SiteCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property WarehouseCode() As String
            Get
                Return Me.WarehouseCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WarehouseCodeField, value) <> true) Then
                    Me.WarehouseCodeField = value
                    Me.RaisePropertyChanged("WarehouseCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived request classes can raise change notifications for their own
        ''' properties through this single event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries only the folder choice on top of the inherited site and warehouse codes, which are
    ''' all required.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CustomerFileListRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class CustomerFileListRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' An enum field starts at its zero value. Because DestFolder is required on the wire, an
        ''' unset value is still sent as that zero member.
        ''' </summary>
        Private DestFolderField As DestFolderType
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.DestFolderField
            End Get
            Set
                ' Enum Equals compares the underlying values, so reassigning the current folder
                ' raises nothing.
                If (Me.DestFolderField.Equals(value) <> true) Then
                    Me.DestFolderField = value
                    Me.RaisePropertyChanged("DestFolder")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies one file for deletion by folder plus name, on top of the inherited site and
    ''' warehouse codes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeleteCustomerFileRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class DeleteCustomerFileRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' The same folder-and-file pairing as DownLoadFilesRequest, but the name member is spelled
        ''' "Filename" here. That spelling is the DataMember name, so it must match the service
        ''' exactly.
        ''' </summary>
        Private DestFolderField As DestFolderType
        
        Private FilenameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.DestFolderField
            End Get
            Set
                If (Me.DestFolderField.Equals(value) <> true) Then
                    Me.DestFolderField = value
                    Me.RaisePropertyChanged("DestFolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The file name member here is spelled "FileName" with a capital N. Data member names are case
    ''' sensitive, so it is not interchangeable with "Filename" in the other requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DownLoadFilesRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class DownLoadFilesRequest
        Inherits FileTransferRequestBase
        
        Private DestFolderField As DestFolderType
        
        Private FileNameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.DestFolderField
            End Get
            Set
                If (Me.DestFolderField.Equals(value) <> true) Then
                    Me.DestFolderField = value
                    Me.RaisePropertyChanged("DestFolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Sends the whole file as one byte array together with its target folder and name. All three
    ''' members are required, so an empty upload still needs a non-Nothing array to satisfy the
    ''' required members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UploadFileRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class UploadFileRequest
        Inherits FileTransferRequestBase
        
        ''' <summary>
        ''' Holds the complete file in memory, so its size is bounded by available memory and by
        ''' whatever message size limits the binding imposes.
        ''' </summary>
        Private ContentField() As Byte
        
        Private DestFolderField As DestFolderType
        
        Private FilenameField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Content() As Byte()
            Get
                Return Me.ContentField
            End Get
            Set
                ' Reference comparison only: writing into the existing array's elements changes
                ' the upload without raising "Content", while a new array with identical bytes
                ' does raise it.
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DestFolder() As DestFolderType
            Get
                Return Me.DestFolderField
            End Get
            Set
                If (Me.DestFolderField.Equals(value) <> true) Then
                    Me.DestFolderField = value
                    Me.RaisePropertyChanged("DestFolder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lists the response subclasses the serializer may find where a FileTransferResponseBase is
    ''' declared. A new response type must be added here for it to deserialize polymorphically.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileTransferResponseBase", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CustomerFileListResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(DeleteCustomerFileResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(LastUpgradeDateResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UploadFileResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdateCustomerSiteResponse))>  _
    Public Class FileTransferResponseBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts at the enum's zero member. Since the member is required on the wire, a response
        ''' always carries some acknowledgement value.
        ''' </summary>
        Private AcknowledgeField As AcknowledgeType
        
        Private MessageField As String
        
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
        ''' Acknowledge and Message are both required, so every response subclass must carry them
        ''' when read or written by the data contract serializer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Acknowledge() As AcknowledgeType
            Get
                Return Me.AcknowledgeField
            End Get
            Set
                ' Compared by underlying enum value: assigning the current value again raises no
                ' event.
                If (Me.AcknowledgeField.Equals(value) <> true) Then
                    Me.AcknowledgeField = value
                    Me.RaisePropertyChanged("Acknowledge")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all response subclasses, which call it from their own setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Returns the customer's files as a list of single-name entries, in addition to the inherited
    ''' acknowledgement and message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CustomerFileListResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class CustomerFileListResponse
        Inherits FileTransferResponseBase
        
        ''' <summary>
        ''' The list is exposed directly, so items added through the getter change the response
        ''' without any change notification.
        ''' </summary>
        Private CustomerFileListField As System.Collections.Generic.List(Of CustFileTransferObject)
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CustomerFileList() As System.Collections.Generic.List(Of CustFileTransferObject)
            Get
                Return Me.CustomerFileListField
            End Get
            Set
                ' Raises only when a different list object is assigned. A new list with the same
                ' file names still counts as a change.
                If (Object.ReferenceEquals(Me.CustomerFileListField, value) <> true) Then
                    Me.CustomerFileListField = value
                    Me.RaisePropertyChanged("CustomerFileList")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds one required timestamp to the inherited acknowledgement and message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LastUpgradeDateResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class LastUpgradeDateResponse
        Inherits FileTransferResponseBase
        
        ''' <summary>
        ''' A Date field defaults to Date.MinValue. Because the member is required, an unset value
        ''' is still sent rather than omitted.
        ''' </summary>
        Private LastUpgradeDateTimeField As Date
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property LastUpgradeDateTime() As Date
            Get
                Return Me.LastUpgradeDateTimeField
            End Get
            Set
                ' Date.Equals compares ticks only, not Kind. Assigning the same instant as Utc
                ' over a stored Local value is therefore treated as unchanged and keeps the old
                ' Kind.
                If (Me.LastUpgradeDateTimeField.Equals(value) <> true) Then
                    Me.LastUpgradeDateTimeField = value
                    Me.RaisePropertyChanged("LastUpgradeDateTime")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of CustomerFileListResponse. It implements its own ExtensionData and change
    ''' notification because it does not derive from either base class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CustFileTransferObject", [Namespace]:="http://schemas.datacontract.org/2004/07/Services.FileTransfer"),  _
     System.SerializableAttribute()>  _
    Public Class CustFileTransferObject
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private FileNameField As String
        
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
        ''' Required, so each list entry received must include a FileName member or deserialization
        ''' of the whole response fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
