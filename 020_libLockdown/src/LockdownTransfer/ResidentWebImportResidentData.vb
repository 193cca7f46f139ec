' Defines a serializable resident record that the data contract serializer maps to the element
' ResidentWebImport.ResidentData in the libWeb schema namespace; it holds names, identifiers, four
' location strings, two dates and several Boolean flags. Each public property reads and writes one
' private backing field and, only when the value really changes, calls RaisePropertyChanged, which
' fires PropertyChanged with the property's name. OptionalField on the fields lets formatter
' deserialization accept streams that lack some of them, while DataMember on the properties drives
' data contract serialization. Elements the contract does not know are kept in ExtensionData so
' they can be written back out. Because this is a Structure, assignment copies every field,
' including the event's handler list, so changes made through a copy notify that copy's handlers
' and leave the original untouched.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LockdownTransfer
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResidentWebImport.ResidentData", [Namespace]:="http://schemas.datacontract.org/2004/07/libWeb")>  _
    Partial Public Structure ResidentWebImportResidentData
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from the SerializableAttribute (formatter) path; it only holds elements that
        ''' the data contract serializer read but could not map to a member, so they survive a
        ''' read-then-write round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept a stream without this field; it then
        ''' keeps the default Date value, DateTime.MinValue, which is also what a never-set Birthday
        ''' reads as.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BirthdayField As Date
        
        ''' <summary>
        ''' Integer defaults to 0, so an absent or never-set EntityID cannot be told apart from an
        ''' explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntityIDField As Integer
        
        ''' <summary>
        ''' String fields default to Nothing, so readers of FirstName and the other string
        ''' properties must allow for Nothing when the value was never set or was absent from the
        ''' incoming data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        ''' <summary>
        ''' An absent GUID stays at the Guid structure's default value; no check here distinguishes
        ''' that from a supplied identifier.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GUIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Location1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Location2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Location3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Location4Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        ''' <summary>
        ''' Boolean fields default to False, so a record that omits NoCommunication,
        ''' NoMoneyReceipts, NoVending, NoVideoCommunication or Visible reads each of them as False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoCommunicationField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoMoneyReceiptsField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoVendingField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NoVideoCommunicationField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OverrideIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ScheduledReleaseDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SensitiveIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SoundexField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuffixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VisibleField As Boolean
        
        ''' <summary>
        ''' The data contract serializer stores unmatched elements here on read and emits them again
        ''' on write; setting this property does not call RaisePropertyChanged.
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
        ''' DataMember sits on the property, not the field, so the data contract serializer reads
        ''' through the getter and writes through the setter; during deserialization each incoming
        ''' value that differs from the current one therefore passes through RaisePropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Birthday() As Date
            Get
                Return Me.BirthdayField
            End Get
            Set
                ' Date.Equals compares tick counts and ignores Kind; with the field at 5 ticks,
                ' assigning 5 ticks makes Equals True and nothing happens, while assigning 6 ticks
                ' stores the value and raises Birthday.
                If (Me.BirthdayField.Equals(value) <> True) Then
                    Me.BirthdayField = value
                    Me.RaisePropertyChanged("Birthday")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EntityID() As Integer
            Get
                Return Me.EntityIDField
            End Get
            Set
                ' Integer equality is by value: assigning 0 over 0 does nothing, while assigning
                ' 42 over 0 stores 42 and raises EntityID.
                If (Me.EntityIDField.Equals(value) <> True) Then
                    Me.EntityIDField = value
                    Me.RaisePropertyChanged("EntityID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                ' Strings are compared by reference, not by content, here and in every other
                ' string setter: if the field holds one "Ann" instance and a separately built
                ' "Ann" is assigned, ReferenceEquals is False, so the new instance is stored and
                ' FirstName is raised even though the text is the same; Nothing assigned over
                ' Nothing raises nothing.
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> True) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GUID() As System.Guid
            Get
                Return Me.GUIDField
            End Get
            Set
                ' Guid.Equals compares the full value, so only a different identifier stores the
                ' new value and raises GUID.
                If (Me.GUIDField.Equals(value) <> True) Then
                    Me.GUIDField = value
                    Me.RaisePropertyChanged("GUID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IDField, value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> True) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Location1() As String
            Get
                Return Me.Location1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Location1Field, value) <> True) Then
                    Me.Location1Field = value
                    Me.RaisePropertyChanged("Location1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Location2() As String
            Get
                Return Me.Location2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Location2Field, value) <> True) Then
                    Me.Location2Field = value
                    Me.RaisePropertyChanged("Location2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Location3() As String
            Get
                Return Me.Location3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Location3Field, value) <> True) Then
                    Me.Location3Field = value
                    Me.RaisePropertyChanged("Location3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Location4() As String
            Get
                Return Me.Location4Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Location4Field, value) <> True) Then
                    Me.Location4Field = value
                    Me.RaisePropertyChanged("Location4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MiddleName() As String
            Get
                Return Me.MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiddleNameField, value) <> True) Then
                    Me.MiddleNameField = value
                    Me.RaisePropertyChanged("MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoCommunication() As Boolean
            Get
                Return Me.NoCommunicationField
            End Get
            Set
                ' Boolean equality is a plain value test, so only a flip between True and False
                ' raises NoCommunication; repeated assignments of the same flag are silent.
                If (Me.NoCommunicationField.Equals(value) <> True) Then
                    Me.NoCommunicationField = value
                    Me.RaisePropertyChanged("NoCommunication")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoMoneyReceipts() As Boolean
            Get
                Return Me.NoMoneyReceiptsField
            End Get
            Set
                If (Me.NoMoneyReceiptsField.Equals(value) <> True) Then
                    Me.NoMoneyReceiptsField = value
                    Me.RaisePropertyChanged("NoMoneyReceipts")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoVending() As Boolean
            Get
                Return Me.NoVendingField
            End Get
            Set
                If (Me.NoVendingField.Equals(value) <> True) Then
                    Me.NoVendingField = value
                    Me.RaisePropertyChanged("NoVending")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NoVideoCommunication() As Boolean
            Get
                Return Me.NoVideoCommunicationField
            End Get
            Set
                If (Me.NoVideoCommunicationField.Equals(value) <> True) Then
                    Me.NoVideoCommunicationField = value
                    Me.RaisePropertyChanged("NoVideoCommunication")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OverrideID() As String
            Get
                Return Me.OverrideIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OverrideIDField, value) <> True) Then
                    Me.OverrideIDField = value
                    Me.RaisePropertyChanged("OverrideID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ScheduledReleaseDate() As Date
            Get
                Return Me.ScheduledReleaseDateField
            End Get
            Set
                ' Uses the same tick comparison as Birthday; since Date is a value type, an unset
                ' ScheduledReleaseDate holds DateTime.MinValue rather than Nothing, and code that
                ' needs to detect "no date" must test for that value.
                If (Me.ScheduledReleaseDateField.Equals(value) <> True) Then
                    Me.ScheduledReleaseDateField = value
                    Me.RaisePropertyChanged("ScheduledReleaseDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SensitiveID() As String
            Get
                Return Me.SensitiveIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SensitiveIDField, value) <> True) Then
                    Me.SensitiveIDField = value
                    Me.RaisePropertyChanged("SensitiveID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Soundex() As String
            Get
                Return Me.SoundexField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SoundexField, value) <> True) Then
                    Me.SoundexField = value
                    Me.RaisePropertyChanged("Soundex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Suffix() As String
            Get
                Return Me.SuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuffixField, value) <> True) Then
                    Me.SuffixField = value
                    Me.RaisePropertyChanged("Suffix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Visible() As Boolean
            Get
                Return Me.VisibleField
            End Get
            Set
                If (Me.VisibleField.Equals(value) <> True) Then
                    Me.VisibleField = value
                    Me.RaisePropertyChanged("Visible")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event's delegate list is a field of the structure, so it is copied with the data;
        ''' handlers attached to one copy are not called for changes made through another copy, and
        ''' a copy taken after subscribing carries those handlers along.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter calls this after storing the new value, so handlers already see the updated
        ''' field; because it is Public, callers can also raise a notification for any name without
        ''' changing a value.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Me is passed as sender, which
            ' boxes the structure, so the handler gets a boxed snapshot and changes made to it
            ' never reach the caller's variable.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
End Namespace
