' Defines six reply records and one per-deposit record that travel between a client and a remote
' service, each matched to the service's data by the contract name in its DataContract attribute.
' All seven share one pattern: private backing fields hold the values, public properties expose
' them to the serializer as data members, and each setter raises PropertyChanged only when the new
' value differs from the stored one. The deposit reply holds a list of the per-deposit record, so
' both types' contract names and namespace must stay in step with the service. Incoming elements
' that match no member are kept in ExtensionData, so a record that is read and sent back does not
' lose them.
Option Strict On
Option Explicit On

Imports System

Namespace LockdownTransfer
    
    ''' <summary>
    ''' The serializer matches this type by the Name and Namespace in the DataContract attribute,
    ''' not by the VB type name. Renaming the Structure is harmless, but editing Name or Namespace
    ''' stops replies from binding to it. Because it is a Structure, every assignment, list read or
    ''' argument pass copies all of its fields, so a change made to a copy must be stored back
    ''' before anything else sees it. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsIssueResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsIssueResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the unknown-element bag out of binary formatting under the
        ''' Serializable attribute. It still takes part in data-contract reading and writing through
        ''' the IExtensibleDataObject property below.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept input that lacks this field and leaves
        ''' the field at its default, here Nothing. The same holds for each field marked this way
        ''' below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField As System.IO.MemoryStream
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        ''' <summary>
        ''' Setting ExtensionData raises no change event, unlike the data-member setters. It only
        ''' holds serializer bookkeeping, not reply content.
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
        ''' With no explicit Name or Order, the member is written under the property name and, by
        ''' the serializer's default rules, in alphabetical position. Renaming this property changes
        ''' the element the service has to send.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As System.IO.MemoryStream
            Get
                Return Me.ContentField
            End Get
            Set
                ' ReferenceEquals compares identity, not contents. Assigning a different
                ' MemoryStream raises the event even if its bytes match, while writing into the
                ' stream already held raises nothing.
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                ' Because the test is on identity, two equal strings built separately, such as the
                ' same file name read twice from input, still count as a change and raise the
                ' event. Assigning the very same instance, or Nothing when the field already holds
                ' Nothing, does not.
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Value types are compared with Equals, so setting Success to True twice raises
                ' PropertyChanged only once. After construction, or after a read that lacked this
                ' member, the value is False.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event's backing delegate is a field of the Structure, so copying the record copies
        ''' its subscriber list too. Handlers attached before a copy is made fire for both copies;
        ''' handlers added afterwards fire only on the copy they were added to.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method is Public, so a caller can signal a change by name without altering any
        ''' value. RaiseEvent does nothing when no handler is attached. The sender passed is Me
        ''' boxed, which is a snapshot copy, so a handler that casts and edits the sender leaves the
        ''' original untouched.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Carries an error text, a 64-bit offset and a success flag, bound on the wire by its own
    ''' contract Name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsBackupUploadResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsBackupUploadResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        ''' <summary>
        ''' Long rather than Integer lets the offset go past 2,147,483,647, for example to
        ''' 3,000,000,000, without overflow. When the element is missing on read the offset stays 0,
        ''' which cannot be told apart from a real zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OffsetField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                ' Nothing inside the record ties ErrorMessage to Success. Either can be set
                ' without the other, so both reach the caller exactly as deserialized.
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Offset() As Long
            Get
                Return Me.OffsetField
            End Get
            Set
                ' Setting Offset to its current value, such as 1024 to 1024, skips both the store
                ' and the event. Any other Long, negative values included, is accepted unchecked.
                If (Me.OffsetField.Equals(value) <> true) Then
                    Me.OffsetField = value
                    Me.RaisePropertyChanged("Offset")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each Structure declares its own event and raiser because structures cannot inherit. Any
        ''' change to notification behaviour has to be repeated in all seven.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Wraps a list of per-deposit records together with a message and a success flag. Each list
    ''' item is written under the per-deposit type's own contract name, so that contract must match
    ''' the service as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsWesternunionDepositResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsWesternunionDepositResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The list holds Structures, so reading Deposits(i) yields a copy. Editing a deposit needs
        ''' the changed copy written back with Deposits(i) = item.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositsField As System.Collections.Generic.List(Of ILockdownTransferwsWesternUnionDeposit)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Deposits() As System.Collections.Generic.List(Of ILockdownTransferwsWesternUnionDeposit)
            Get
                Return Me.DepositsField
            End Get
            Set
                ' Only replacing the whole list raises PropertyChanged. Add, Remove or edits to
                ' items in the current list go unnoticed. The list is Nothing when the element was
                ' absent, so callers must check before iterating, and duplicate entries are kept
                ' exactly as sent.
                If (Object.ReferenceEquals(Me.DepositsField, value) <> true) Then
                    Me.DepositsField = value
                    Me.RaisePropertyChanged("Deposits")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Describes one deposit: an Integer amount, a depositor name text and two Guid identifiers. In
    ''' this namespace it is used only as the item type of the deposit reply's list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsWesternUnionDeposit", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsWesternUnionDeposit
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer caps the amount at 2,147,483,647. The record applies no range or sign check, so
        ''' a negative value from the wire is stored as it arrives.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentGuidField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionIDField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As Integer
            Get
                Return Me.AmountField
            End Get
            Set
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorName() As String
            Get
                Return Me.DepositorNameField
            End Get
            Set
                ' The name is stored exactly as given. Nothing here trims it, limits its length or
                ' checks it for Nothing.
                If (Object.ReferenceEquals(Me.DepositorNameField, value) <> true) Then
                    Me.DepositorNameField = value
                    Me.RaisePropertyChanged("DepositorName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentGuid() As System.Guid
            Get
                Return Me.ResidentGuidField
            End Get
            Set
                ' Guids are value types compared with Equals. Assigning a Guid parsed twice from
                ' the same 36-character text raises an event only the first time, unlike the
                ' reference test used for strings.
                If (Me.ResidentGuidField.Equals(value) <> true) Then
                    Me.ResidentGuidField = value
                    Me.RaisePropertyChanged("ResidentGuid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransactionID() As System.Guid
            Get
                Return Me.TransactionIDField
            End Get
            Set
                If (Me.TransactionIDField.Equals(value) <> true) Then
                    Me.TransactionIDField = value
                    Me.RaisePropertyChanged("TransactionID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Has the same three members as the backup upload reply but stays a separate type because its
    ''' contract Name differs. XML written for one of the two replies will not bind to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsATMPictureUploadResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsATMPictureUploadResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        ''' <summary>
        ''' As in the backup reply, this offset is a plain Long that the record never compares with
        ''' any stream length. How it is used is left to the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OffsetField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Offset() As Long
            Get
                Return Me.OffsetField
            End Get
            Set
                ' Equals on Long is exact, so moving from 4095 to 4096 raises the event, while
                ' assigning 4096 again does not.
                If (Me.OffsetField.Equals(value) <> true) Then
                    Me.OffsetField = value
                    Me.RaisePropertyChanged("Offset")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Returns two Long sizes alongside the usual error text and success flag. Both sizes default
    ''' to 0 when missing, so a zero alone cannot tell an absent element from a reported size of
    ''' zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsTransactionPictureSizesResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsTransactionPictureSizesResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FacePictureSizeField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDPictureSizeField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FacePictureSize() As Long
            Get
                Return Me.FacePictureSizeField
            End Get
            Set
                ' Each size has its own setter and event name. Updating both, for example to 2048
                ' and 5120, raises two separate notifications in the order the assignments are
                ' made.
                If (Me.FacePictureSizeField.Equals(value) <> true) Then
                    Me.FacePictureSizeField = value
                    Me.RaisePropertyChanged("FacePictureSize")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IDPictureSize() As Long
            Get
                Return Me.IDPictureSizeField
            End Get
            Set
                If (Me.IDPictureSizeField.Equals(value) <> true) Then
                    Me.IDPictureSizeField = value
                    Me.RaisePropertyChanged("IDPictureSize")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Under default member ordering this member comes after ErrorMessage, FacePictureSize and
        ''' IDPictureSize, which matches the declaration order here. Any new member slots in by its
        ''' name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Carries picture bytes in a MemoryStream together with a message and a success flag. Unlike
    ''' ILockdownTransferwsIssueResponse, it has no FileName member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsGetTransactionPictureResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
     Public Structure ILockdownTransferwsGetTransactionPictureResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The stream is held by reference, so every read through Content shares one Position.
        ''' Reading it to the end once leaves the next reader at the end unless Position is reset.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField As System.IO.MemoryStream
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As System.IO.MemoryStream
            Get
                Return Me.ContentField
            End Get
            Set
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
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' As in the other raisers, the sender is a boxed copy of the record. The copy holds
            ' the same Content reference, though, so a handler that reads from that stream moves
            ' the Position seen by the original.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
End Namespace
