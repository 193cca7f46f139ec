' Declares serializable data contract types for a remote service: a temporary account record, plus
' reply types that carry success and hit flags, status codes, messages, an account Guid and a list
' of fee tier entries. Every class except GenericResponse, which adds nothing to its base, follows
' one pattern: a private backing field per member, a public property marked as a data member, and
' a setter that stores the value and raises PropertyChanged only when the new value differs from
' the old one. Each class also keeps an ExtensionData holder, so members the service sends that
' these types do not declare survive a read followed by a write back. The types share no state,
' and no call order is needed between them. The nested ResponseCodes enums are separate per reply
' type and disagree on what 0 means.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' Account record sent to the service, made only of string members, so no date, number or
    ''' format checks happen here. Each value reaches the wire exactly as the caller sets it, and a
    ''' member left as Nothing is simply optional under the data contract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WSTemporaryAccount", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class WSTemporaryAccount
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members that arrive from the service but have no matching property here, so they
        ''' can be written back out unchanged. It is marked NonSerialized so the binary serializer
        ''' enabled by SerializableAttribute skips it, while the data contract serializer reaches it
        ''' through the IExtensibleDataObject property below.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the binary serializer read older payloads that lack this field
        ''' without failing. The data contract side treats the member as optional anyway, because
        ''' its DataMember attribute does not set IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BirthdayField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneNumberField As String
        
        ''' <summary>
        ''' Kept as a plain string, so any dashes, spaces or leading zeros the caller supplies are
        ''' kept exactly and sent on unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuffixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZIPField As String
        
        ''' <summary>
        ''' Hidden from property grids by Browsable(false). The setter has no change check and
        ''' raises no PropertyChanged event, unlike the data members below.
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
        ''' Birthday is a string rather than a date type, so this class never parses it, and the
        ''' format the service accepts is the caller's concern.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Birthday() As String
            Get
                Return Me.BirthdayField
            End Get
            Set
                ' For strings, ReferenceEquals compares object identity, not text. Setting Nothing
                ' over Nothing, or the same string instance again, raises no event, but setting a
                ' separately built string with equal text does replace the field and raise
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.BirthdayField, value) <> true) Then
                    Me.BirthdayField = value
                    Me.RaisePropertyChanged("Birthday")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MiddleName() As String
            Get
                Return Me.MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiddleNameField, value) <> true) Then
                    Me.MiddleNameField = value
                    Me.RaisePropertyChanged("MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneNumber() As String
            Get
                Return Me.PhoneNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneNumberField, value) <> true) Then
                    Me.PhoneNumberField = value
                    Me.RaisePropertyChanged("PhoneNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SSN() As String
            Get
                Return Me.SSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SSNField, value) <> true) Then
                    Me.SSNField = value
                    Me.RaisePropertyChanged("SSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                    Me.StateField = value
                    Me.RaisePropertyChanged("State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Street() As String
            Get
                Return Me.StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetField, value) <> true) Then
                    Me.StreetField = value
                    Me.RaisePropertyChanged("Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Suffix() As String
            Get
                Return Me.SuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuffixField, value) <> true) Then
                    Me.SuffixField = value
                    Me.RaisePropertyChanged("Suffix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZIP() As String
            Get
                Return Me.ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZIPField, value) <> true) Then
                    Me.ZIPField = value
                    Me.RaisePropertyChanged("ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The single notification event for all properties of this class; listeners tell changes
        ''' apart by the property name in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' PropertyChangedEvent is the hidden field Visual Basic creates behind the event. Copying
        ''' it into a local first means a listener that unsubscribes on another thread between the
        ''' Nothing test and the call cannot turn the call into a null reference. With no listeners
        ''' attached, the method does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to a temporary account creation request. It reports the outcome through Success and
    ''' ErrorMessage and returns the new account's Guid.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateTemporaryAccountResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class CreateTemporaryAccountResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' If the reply omits this member, the field keeps its default value, Guid.Empty. A caller
        ''' therefore cannot tell an absent Guid from an all-zero one by this field alone, and
        ''' should read Success first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountGuidField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        ''' <summary>
        ''' Defaults to False, so a reply that omits the member reads as a failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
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
        Public Property AccountGuid() As System.Guid
            Get
                Return Me.AccountGuidField
            End Get
            Set
                ' Guid is a value type, so Equals compares the 16-byte value. Assigning the same
                ' Guid again raises no event, and assigning Guid.Empty to a new instance raises
                ' none either, because that is already the default.
                If (Me.AccountGuidField.Equals(value) <> true) Then
                    Me.AccountGuidField = value
                    Me.RaisePropertyChanged("AccountGuid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                ' ErrorMessage uses the same identity test as the other string members. A new
                ' string with equal text still triggers a change notification.
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to an account check. Hit is a yes-or-no result, Message carries text from the service,
    ''' and ResponseCode says whether the check itself ran, using its own nested enum.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OfacCheckAccountResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class OfacCheckAccountResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HitField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' When the reply omits this member, the field stays at its default of 0, which maps to
        ''' ResponseCodes.Success in the nested enum below. A missing code therefore reads as
        ''' success here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseCodeField As OfacCheckAccountResponse.ResponseCodes
        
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
        Public Property Hit() As Boolean
            Get
                Return Me.HitField
            End Get
            Set
                ' Boolean Equals compares values, so setting False on a new instance raises no
                ' event, because False is already the default.
                If (Me.HitField.Equals(value) <> true) Then
                    Me.HitField = value
                    Me.RaisePropertyChanged("Hit")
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
        Public Property ResponseCode() As OfacCheckAccountResponse.ResponseCodes
            Get
                Return Me.ResponseCodeField
            End Get
            Set
                ' Enum values are boxed for Equals and compared by type and underlying number.
                ' Assigning GeneralFailure (1) over Success (0) raises ResponseCode, while
                ' assigning Success again raises nothing.
                If (Me.ResponseCodeField.Equals(value) <> true) Then
                    Me.ResponseCodeField = value
                    Me.RaisePropertyChanged("ResponseCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
        
        ''' <summary>
        ''' The contract name includes the outer type, so this enum matches only the wire type with
        ''' that exact name. The data contract serializer writes members by name rather than number,
        ''' so a code name the service sends that is not listed here cannot be read into this type.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="OfacCheckAccountResponse.ResponseCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResponseCodes
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            GeneralFailure = 1
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountNotFound = 2
        End Enum
    End Class
    
    ''' <summary>
    ''' Carries no members of its own. Everything it reports comes from ResponseBase's ResponseCode
    ''' and extension data, and it exists as a concrete type the service can return.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GenericResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class GenericResponse
        Inherits ResponseBase
    End Class
    
    ''' <summary>
    ''' Base reply carrying only a status code. KnownType registers GenericResponse, so the data
    ''' contract serializer accepts or emits a GenericResponse wherever a ResponseBase is declared
    ''' instead of rejecting the derived type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResponseBase", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GenericResponse)),  _
     System.SerializableAttribute()>  _
    Public Class ResponseBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0, which is ResponseCodes.Success in the enum below, so a reply or new
        ''' instance without an explicit code reads as success.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseCodeField As ResponseBase.ResponseCodes
        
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
        Public Property ResponseCode() As ResponseBase.ResponseCodes
            Get
                Return Me.ResponseCodeField
            End Get
            Set
                ' The value-equality check means setting the same code twice notifies listeners
                ' only once. Derived types such as GenericResponse inherit this setter and its
                ' event.
                If (Me.ResponseCodeField.Equals(value) <> true) Then
                    Me.ResponseCodeField = value
                    Me.RaisePropertyChanged("ResponseCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived types can reuse it. It uses the same local-copy guard as the other
        ''' classes, and does nothing when no listener is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
        
        ''' <summary>
        ''' Eleven codes numbered 0 through 10 with no gaps, where 0 is Success. Numbers matter only
        ''' on the .NET side: on the wire the serializer writes member names, so renaming a member
        ''' changes the contract even if its number stays the same.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="ResponseBase.ResponseCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResponseCodes
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            WS_Runtime_Failure = 1
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidLoginTicket = 2
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AttachmentFailSave = 3
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            ServiceFailure = 4
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            GoogleCloudVisionFailure = 5
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            LockedForTabletCount = 6
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            TIDAssigmentTabletNameDoesNotMatch = 7
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            SetupNoTabletFound = 8
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            SetupMultipleTabletsFound = 9
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            TabletIdAlreadyOnTablet = 10
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply to a card fee tier request. It returns a list of WSCCFeeTier entries, a message, and
    ''' its own ResponseCode, whose numbering differs from the other replies in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetCCFeeTierResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class GetCCFeeTierResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the reply omits the member, so a caller should test for Nothing
        ''' before iterating rather than assume an empty list.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCTiersField As System.Collections.Generic.List(Of WSCCFeeTier)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseCodeField As GetCCFeeTierResponse.ResponseCodes
        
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
        Public Property CCTiers() As System.Collections.Generic.List(Of WSCCFeeTier)
            Get
                Return Me.CCTiersField
            End Get
            Set
                ' The identity test applies to the list object, not its contents. Calling Add or
                ' Remove on the current list raises no event, and only assigning a different list
                ' instance, or Nothing, notifies listeners.
                If (Object.ReferenceEquals(Me.CCTiersField, value) <> true) Then
                    Me.CCTiersField = value
                    Me.RaisePropertyChanged("CCTiers")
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
        
        ''' <summary>
        ''' Because Failure is 0 in this enum, a new instance or a reply without a code reads as
        ''' Failure, the opposite of the other two replies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResponseCode() As GetCCFeeTierResponse.ResponseCodes
            Get
                Return Me.ResponseCodeField
            End Get
            Set
                If (Me.ResponseCodeField.Equals(value) <> true) Then
                    Me.ResponseCodeField = value
                    Me.RaisePropertyChanged("ResponseCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ResponseBase and OfacCheckAccountResponse, this enum puts Failure at 0 and
        ''' Success at 1. Code that compares a numeric 0 against all three enums would read success
        ''' for those two types and failure for this one, so compare against named members instead.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="GetCCFeeTierResponse.ResponseCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResponseCodes
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 1
            
            ''' <summary>
            ''' InvalidFacility and NotConfigured are further non-success outcomes. A check for
            ''' success must test for Success itself, not merely for a value other than Failure.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidFacility = 2
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            NotConfigured = 3
        End Enum
    End Class
    
End Namespace
