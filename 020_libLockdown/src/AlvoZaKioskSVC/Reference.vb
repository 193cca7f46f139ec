' Defines the data contracts exchanged with a remote service: a kiosk response value, a remote
' transaction record, a login result and a user details response, with nested result-code enums on
' the last two. Each type keeps its wire data in private fields and exposes it through properties
' marked DataMember, so DataContractSerializer reads and writes through the getters and setters
' rather than the fields. Every data setter compares the incoming value with the stored one and,
' only when they differ, stores it and calls the type's RaisePropertyChanged with the property
' name, which forwards to any PropertyChanged subscribers. Elements received that a contract does
' not declare are kept in ExtensionData and written back out, so a read followed by a write does
' not drop them.
Option Strict On
Option Explicit On


Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' Declared as a Structure, so every assignment, argument pass or return copies all three
    ''' fields, including the hidden delegate behind PropertyChanged; handlers subscribed before a
    ''' copy is made also fire when the copy's properties change, while the original keeps its old
    ''' values. The Name given to DataContract is the wire name, so renaming the VB type leaves the
    ''' contract unchanged, but changing Name or the namespace breaks matching with the other end.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="IAlvoZaKioskService.wsAlvoZaKioskResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Structure IAlvoZaKioskServicewsAlvoZaKioskResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of runtime (Serializable) serialization; the data
        ''' contract serializer reaches it through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets runtime deserialization of a stream that lacks this field succeed,
        ''' leaving Nothing here and False in SuccessField below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        ''' <summary>
        ''' The data contract serializer fills this on read with any elements the contract does not
        ''' declare and writes them back on the next write, which is how unknown data survives a
        ''' round trip; Browsable(false) only hides it from property grids and designers.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter has no change check and raises no
                ' PropertyChanged, since the value is not a data member.
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<summary>
        '''IAlvoZaKioskService.wsAlvoZaKioskResponse.Message
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Strings are compared by reference, not content: assigning another String
                ' instance holding the same text, for example one built by concatenation, still
                ' counts as a change, stores the new instance and raises PropertyChanged; only
                ' reassigning the very same instance, or Nothing over Nothing, is skipped.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        '''<summary>
        '''IAlvoZaKioskService.wsAlvoZaKioskResponse.Success
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Boolean Equals compares by value, so setting True twice raises PropertyChanged
                ' once; a fresh value starts False, so setting False first raises nothing.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AddHandler on this event affects only the value it is applied to; a copy taken earlier
        ''' keeps the handler list it had at the time of copying.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Public here, while the classes below keep theirs Protected, so any code holding this
        ''' value can raise PropertyChanged for any name, including names that are not properties.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the event's hidden backing field once into a local, so a handler removed on
            ' another thread between the Nothing check and the call cannot leave the invocation
            ' with nothing to call.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Passing Me as sender boxes a copy of the Structure, so a handler that casts
                ' sender back and changes it alters that boxed copy, not the value whose setter
                ' raised the event.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' The KnownType list tells DataContractSerializer which concrete types may appear where a
    ''' member is typed loosely; here that matters for RemoteTransactionID, declared As Object,
    ''' whose runtime value must be a type the serializer knows, such as a primitive or one listed
    ''' here, to be written or read. A new type meant to travel in that member has to be added to
    ''' this list on both ends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemoteTransV1", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.Dictionary(Of Integer, String))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of Integer))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.Dictionary(Of String, String))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(AccessTokenAnswerComponents)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(EnumsCCResponseCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSLoginResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSLoginResult.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsGetUserDetailsResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserDetails)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserDetails.EntityGroupEnum)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserDetails.FacilityUserSubGroupEnum)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsGetUserDetailsResponse.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(IAlvoZaKioskServicewsAlvoZaKioskResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of RemoteTransV1))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV1Response)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV1Response.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of RemoteTransV2))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RemoteTransV2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV2Response)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV2Response.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of RemoteTransDetails))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RemoteTransDetails)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionDetailsResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionDetailsResponse.DetailResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetPhoneProvidersResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of wsPhonePRovider))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsPhonePRovider)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetPhoneProvidersResponse.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SendDepositToPhoneProviderResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SendDepositToPhoneProviderResult.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ConfirmResidentWithPhoneProviderResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ConfirmResidentWithPhoneProviderResult.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ConfirmFamilyWithPhoneProviderResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ConfirmFamilyWithPhoneProviderResult.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreateWebAccountResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreateWebAccountResult.Results)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetWebAccountExistsResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetWebAccountExistsResponse.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdateWebAccountResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UpdateWebAccountResponse.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WebDepositImportedResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ChangeWebAccountPasswordResult)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ChangeWebAccountPasswordResult.Responses)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSTemporaryAccount)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(CreateTemporaryAccountResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(OfacCheckAccountResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(OfacCheckAccountResponse.ResponseCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GenericResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ResponseBase)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ResponseBase.ResponseCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetCCFeeTierResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of WSCCFeeTier))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSCCFeeTier)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GetCCFeeTierResponse.ResponseCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of ATMResident))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ATMResident)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSATMTransaction)),  _
     System.SerializableAttribute()>  _
    Public Class RemoteTransV1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the other end sends beyond the members declared below, so a record read
        ''' and re-sent keeps them; NonSerialized excludes it from runtime serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each OptionalField below lets runtime deserialization succeed when the stream lacks that
        ''' field, leaving the type's default: Nothing for the strings and RemoteTransactionID, 0
        ''' for the integers, Guid.Empty for the GUIDs and Date.MinValue for the two Date fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMCodeField As String
        
        ''' <summary>
        ''' A Date, while DateUploadedField below is a String, so the two are not interchangeable
        ''' and DateUploaded carries whatever text the sender put in it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMDatePostedField As Date
        
        ''' <summary>
        ''' Amount, OtherFee and TFFee hold whole numbers only; under Option Strict On a Decimal
        ''' such as 12.5 needs an explicit conversion, and CInt(12.5) rounds half to even and yields
        ''' 12.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateUploadedField As String
        
        ''' <summary>
        ''' DepositorGUID, RecipientGUID and TransactionGUID stay Guid.Empty until set, and a
        ''' serialized record then carries the all-zero GUID rather than omitting the member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorGUIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GCNumberField As Integer
        
        ''' <summary>
        ''' Nothing here restricts length or content, so a string longer than four characters or
        ''' containing non-digits is stored and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Last4CCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OtherFeeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneAccountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientGUIDField As System.Guid
        
        ''' <summary>
        ''' Typed As Object, so the serializer writes the runtime type along with the value and the
        ''' receiver must recognise that type, which is why the KnownType list on the class exists.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemoteTransactionIDField As Object
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServerDatePostedField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TFFeeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionGUIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserAgentField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.ATMCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMCode() As String
            Get
                Return Me.ATMCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ATMCodeField, value) <> true) Then
                    Me.ATMCodeField = value
                    Me.RaisePropertyChanged("ATMCode")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.ATMDatePosted
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMDatePosted() As Date
            Get
                Return Me.ATMDatePostedField
            End Get
            Set
                ' Date Equals compares ticks only and ignores Kind, so assigning the same instant
                ' with a different Kind, for example Utc over Local with equal ticks, is treated
                ' as no change and the stored Kind stays as it was.
                If (Me.ATMDatePostedField.Equals(value) <> true) Then
                    Me.ATMDatePostedField = value
                    Me.RaisePropertyChanged("ATMDatePosted")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.Amount
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As Integer
            Get
                Return Me.AmountField
            End Get
            Set
                ' Integer Equals compares by value: setting Amount to 500 twice stores and raises
                ' once, and setting 0 on a fresh record raises nothing because 0 is already the
                ' default.
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.CustomerCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerCode() As String
            Get
                Return Me.CustomerCodeField
            End Get
            Set
                ' Same reference comparison as the other String setters, so equal text in a new
                ' instance still raises PropertyChanged for CustomerCode.
                If (Object.ReferenceEquals(Me.CustomerCodeField, value) <> true) Then
                    Me.CustomerCodeField = value
                    Me.RaisePropertyChanged("CustomerCode")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.DateUploaded
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateUploaded() As String
            Get
                Return Me.DateUploadedField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DateUploadedField, value) <> true) Then
                    Me.DateUploadedField = value
                    Me.RaisePropertyChanged("DateUploaded")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.DepositorGUID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorGUID() As System.Guid
            Get
                Return Me.DepositorGUIDField
            End Get
            Set
                ' Guid Equals compares all sixteen bytes, so two separately parsed Guid values
                ' with the same text are equal and the second assignment is skipped.
                If (Me.DepositorGUIDField.Equals(value) <> true) Then
                    Me.DepositorGUIDField = value
                    Me.RaisePropertyChanged("DepositorGUID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.DepositorIP
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorIP() As String
            Get
                Return Me.DepositorIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorIPField, value) <> true) Then
                    Me.DepositorIPField = value
                    Me.RaisePropertyChanged("DepositorIP")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.GCNumber
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GCNumber() As Integer
            Get
                Return Me.GCNumberField
            End Get
            Set
                If (Me.GCNumberField.Equals(value) <> true) Then
                    Me.GCNumberField = value
                    Me.RaisePropertyChanged("GCNumber")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.Last4CC
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Last4CC() As String
            Get
                Return Me.Last4CCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Last4CCField, value) <> true) Then
                    Me.Last4CCField = value
                    Me.RaisePropertyChanged("Last4CC")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.OtherFee
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OtherFee() As Integer
            Get
                Return Me.OtherFeeField
            End Get
            Set
                If (Me.OtherFeeField.Equals(value) <> true) Then
                    Me.OtherFeeField = value
                    Me.RaisePropertyChanged("OtherFee")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.PhoneAccount
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneAccount() As String
            Get
                Return Me.PhoneAccountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneAccountField, value) <> true) Then
                    Me.PhoneAccountField = value
                    Me.RaisePropertyChanged("PhoneAccount")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.RecipientGUID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecipientGUID() As System.Guid
            Get
                Return Me.RecipientGUIDField
            End Get
            Set
                If (Me.RecipientGUIDField.Equals(value) <> true) Then
                    Me.RecipientGUIDField = value
                    Me.RaisePropertyChanged("RecipientGUID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.RemoteTransactionID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemoteTransactionID() As Object
            Get
                Return Me.RemoteTransactionIDField
            End Get
            Set
                ' ReferenceEquals on Object treats boxed value types by identity: assigning the
                ' Integer 5 twice boxes it twice, the two boxes differ, and each assignment stores
                ' and raises PropertyChanged even though the number did not change.
                If (Object.ReferenceEquals(Me.RemoteTransactionIDField, value) <> true) Then
                    Me.RemoteTransactionIDField = value
                    Me.RaisePropertyChanged("RemoteTransactionID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.ServerDatePosted
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServerDatePosted() As Date
            Get
                Return Me.ServerDatePostedField
            End Get
            Set
                ' Date comparison by ticks, as for ATMDatePosted; a server time equal in ticks but
                ' different in Kind does not replace the stored value.
                If (Me.ServerDatePostedField.Equals(value) <> true) Then
                    Me.ServerDatePostedField = value
                    Me.RaisePropertyChanged("ServerDatePosted")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.TFFee
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TFFee() As Integer
            Get
                Return Me.TFFeeField
            End Get
            Set
                If (Me.TFFeeField.Equals(value) <> true) Then
                    Me.TFFeeField = value
                    Me.RaisePropertyChanged("TFFee")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.TransactionGUID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.TransactionGUIDField
            End Get
            Set
                If (Me.TransactionGUIDField.Equals(value) <> true) Then
                    Me.TransactionGUIDField = value
                    Me.RaisePropertyChanged("TransactionGUID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.Type
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As Integer
            Get
                Return Me.TypeField
            End Get
            Set
                ' Type is a plain Integer, not an enum, so any number is accepted and sent
                ' unchanged; no set of allowed values is enforced here.
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        '''<summary>
        '''RemoteTransV1.UserAgent
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserAgent() As String
            Get
                Return Me.UserAgentField
            End Get
            Set
                ' Reference comparison as for the other strings; Nothing is accepted and simply
                ' omitted or sent as nil by the serializer depending on its settings.
                If (Object.ReferenceEquals(Me.UserAgentField, value) <> true) Then
                    Me.UserAgentField = value
                    Me.RaisePropertyChanged("UserAgent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from every data setter after the field is updated, so a handler reading the
        ''' property sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class and types derived from it can raise PropertyChanged;
        ''' outside code changes values through the properties and gets the event that way.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the event delegate into a local before the check, for the same thread race
            ' reason as in the response structure.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses a different contract namespace from RemoteTransV1 and the kiosk response, so this type
    ''' and its nested enum only match elements in that namespace on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WSLoginResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits.LegacyWS"),  _
     System.SerializableAttribute()>  _
    Public Class WSLoginResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An unset field holds 0, which is ResultCodes.Success; a new WSLoginResult, or one
        ''' deserialized from a reply that omits ResultCode, therefore reports Success until a code
        ''' is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultCodeField As WSLoginResult.ResultCodes
        
        ''' <summary>
        ''' SessionID and UserGUID default to Guid.Empty, so a result with a failure code may still
        ''' carry the all-zero GUIDs rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SessionIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserGUIDField As System.Guid
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<summary>
        '''WSLoginResult.ResultCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultCode() As WSLoginResult.ResultCodes
            Get
                Return Me.ResultCodeField
            End Get
            Set
                ' Enum Equals compares the underlying Integer, so setting the same code twice
                ' raises PropertyChanged only once.
                If (Me.ResultCodeField.Equals(value) <> true) Then
                    Me.ResultCodeField = value
                    Me.RaisePropertyChanged("ResultCode")
                End If
            End Set
        End Property
        
        '''<summary>
        '''WSLoginResult.SessionID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set
                If (Me.SessionIDField.Equals(value) <> true) Then
                    Me.SessionIDField = value
                    Me.RaisePropertyChanged("SessionID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''WSLoginResult.UserGUID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserGUID() As System.Guid
            Get
                Return Me.UserGUIDField
            End Get
            Set
                If (Me.UserGUIDField.Equals(value) <> true) Then
                    Me.UserGUIDField = value
                    Me.RaisePropertyChanged("UserGUID")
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
        ''' With EnumMember and no Value argument, each member travels as its name, so the numbers
        ''' here matter only inside this program; renaming a member changes the wire form, and a
        ''' number with no member, such as CType(11, ResultCodes), cannot be serialized.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="WSLoginResult.ResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits.LegacyWS")>  _
        Public Enum ResultCodes
            
            ''' <summary>
            ''' Success is 0, which is also the value of an unset ResultCodeField.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidUser = 2
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            PasswordMismatch = 3
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            EmailNotConfirmed = 4
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            DetailsNotEntered = 5
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            FacilityAccountDeactivated = 6
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InFacilityOnlyAccount = 7
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            NotCheckedIn = 8
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountSuspended = 9
            
            ''' <summary>
            ''' AccountInactive is the highest code at 10; a reply carrying a name not listed here
            ''' fails deserialization rather than mapping to a number.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountInactive = 10
        End Enum
    End Class
    
    ''' <summary>
    ''' Pairs a result code with an optional UserDetails object and shares the contract namespace of
    ''' WSLoginResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsGetUserDetailsResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits.LegacyWS"),  _
     System.SerializableAttribute()>  _
    Public Class wsGetUserDetailsResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the reply omits Details, so callers must check it before use even
        ''' when ResultCode reads Success.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DetailsField As UserDetails
        
        ''' <summary>
        ''' Defaults to 0, which is ResultCodes.Success, so an unset or omitted code reads as
        ''' Success.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultCodeField As wsGetUserDetailsResponse.ResultCodes
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<summary>
        '''wsGetUserDetailsResponse.Details
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Details() As UserDetails
            Get
                Return Me.DetailsField
            End Get
            Set
                ' Compared by reference, so assigning a different UserDetails object with
                ' identical contents still stores it and raises PropertyChanged for Details.
                If (Object.ReferenceEquals(Me.DetailsField, value) <> true) Then
                    Me.DetailsField = value
                    Me.RaisePropertyChanged("Details")
                End If
            End Set
        End Property
        
        '''<summary>
        '''wsGetUserDetailsResponse.ResultCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultCode() As wsGetUserDetailsResponse.ResultCodes
            Get
                Return Me.ResultCodeField
            End Get
            Set
                ' Compares the enum's underlying value, so only a different code stores and
                ' raises.
                If (Me.ResultCodeField.Equals(value) <> true) Then
                    Me.ResultCodeField = value
                    Me.RaisePropertyChanged("ResultCode")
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
        ''' These values are independent of WSLoginResult.ResultCodes: DetailsNotEntered is 3 here
        ''' but 5 there, so casting a code from one enum to the other through its number yields a
        ''' different meaning.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="wsGetUserDetailsResponse.ResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits.LegacyWS")>  _
        Public Enum ResultCodes
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
            
            ''' <summary>
            ''' Value 2 here is InvalidLoginTicket, while value 2 in WSLoginResult.ResultCodes is
            ''' InvalidUser, another case where equal numbers mean different codes.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidLoginTicket = 2
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            DetailsNotEntered = 3
        End Enum
    End Class
    
End Namespace
