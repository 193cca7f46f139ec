' Defines data contracts for the DataContractSerializer. RemoteTransDetails is a per-transaction
' detail record holding identity and receipt fields. wsSaveRemoteTransactionDetailsResponse is the
' status reply to saving such a record. GetPhoneProvidersResponse carries a list of
' wsPhonePRovider entries with a result code, and SendDepositToPhoneProviderResult is the outcome
' of a deposit sent to a phone provider. Each contract name and namespace fixes the XML names read
' and written, so both ends must agree on them. Every data member setter stores a value only when
' its comparison finds a difference, then raises PropertyChanged. Elements these contracts do not
' define are kept in ExtensionData and written back when the object is serialized again.
Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' The KnownType list tells the serializer which concrete types may appear where a member is
    ''' declared loosely, which matters for RemoteTransactionDetailID, declared As Object. When that
    ''' member holds a boxed value, the serializer records the value's runtime type in the XML. A
    ''' runtime type that is neither a built-in primitive nor listed here makes serialization throw.
    ''' Serializable also allows binary formatters, which is why the fields carry OptionalField and
    ''' NonSerialized marks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemoteTransDetails", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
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
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RemoteTransV1)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV1Response)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV1Response.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of RemoteTransV2))),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RemoteTransV2)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV2Response)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(wsSaveRemoteTransactionV2Response.ResultCodes)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(System.Collections.Generic.List(Of RemoteTransDetails))),  _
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
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSATMTransaction))>  _
    Public Class RemoteTransDetails
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrive but are not defined by this contract, so a
        ''' receive-then-send round trip keeps them. NonSerialized leaves it out of binary
        ''' serialization, so only the data contract path carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream lacking this field still deserialize, leaving the
        ''' field at its default. That default is Guid.Empty here, Nothing for the strings and 0 for
        ''' the Integer. Every field below carries the same mark.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMGuidField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DLNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DriversLicenseStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptTargetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptTypeField As Integer
        
        ''' <summary>
        ''' Declared As Object, so a value type stored here is boxed, and its runtime type decides
        ''' how it is written; that type must be covered by the class's KnownType list.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemoteTransactionDetailIDField As Object
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionGUIDField As System.Guid
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids; the serializer fills it while reading
        ''' and reads it back while writing.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigned with no change check and no PropertyChanged, unlike the data members,
                ' since it only carries pass-through XML.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember without a Name makes the element name the property name, so renaming ATMGuid
        ''' changes the contract and the other end would no longer match it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMGuid() As System.Guid
            Get
                Return Me.ATMGuidField
            End Get
            Set
                ' Guid is a value type, so Equals compares its value: assigning the same Guid
                ' twice raises the event only the first time.
                If (Me.ATMGuidField.Equals(value) = false) Then
                    Me.ATMGuidField = value
                    Me.RaisePropertyChanged("ATMGuid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DLNumber() As String
            Get
                Return Me.DLNumberField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. A new String with the same
                ' characters, such as one built by concatenation, still counts as a change and
                ' raises PropertyChanged. Assigning Nothing over Nothing does not raise it.
                If (Object.ReferenceEquals(Me.DLNumberField, value) = false) Then
                    Me.DLNumberField = value
                    ' Raised after the field is written, so a handler that reads DLNumber already
                    ' sees the new value.
                    Me.RaisePropertyChanged("DLNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DriversLicenseState() As String
            Get
                Return Me.DriversLicenseStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DriversLicenseStateField, value) = false) Then
                    Me.DriversLicenseStateField = value
                    Me.RaisePropertyChanged("DriversLicenseState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                ' Same instance test as DLNumber; every String property in these classes uses it.
                If (Object.ReferenceEquals(Me.FirstNameField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.LastNameField, value) = false) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ReceiptName, ReceiptNumber, ReceiptTarget and ReceiptType are independent members, and
        ''' nothing in this class checks them against one another.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptName() As String
            Get
                Return Me.ReceiptNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiptNameField, value) = false) Then
                    Me.ReceiptNameField = value
                    Me.RaisePropertyChanged("ReceiptName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptNumber() As String
            Get
                Return Me.ReceiptNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiptNumberField, value) = false) Then
                    Me.ReceiptNumberField = value
                    Me.RaisePropertyChanged("ReceiptNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptTarget() As String
            Get
                Return Me.ReceiptTargetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiptTargetField, value) = false) Then
                    Me.ReceiptTargetField = value
                    Me.RaisePropertyChanged("ReceiptTarget")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptType() As Integer
            Get
                Return Me.ReceiptTypeField
            End Get
            Set
                ' Compared by value. 0 is both the initial value and what an absent element
                ' leaves, so an unset ReceiptType cannot be told from an explicit 0.
                If (Me.ReceiptTypeField.Equals(value) = false) Then
                    Me.ReceiptTypeField = value
                    Me.RaisePropertyChanged("ReceiptType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemoteTransactionDetailID() As Object
            Get
                Return Me.RemoteTransactionDetailIDField
            End Get
            Set
                ' Worked case: assigning the Integer 5 boxes it into a new object, and assigning 5
                ' again makes another box. ReferenceEquals is False both times, so PropertyChanged
                ' fires twice for an unchanged number. Reassigning the very same boxed reference
                ' fires nothing.
                If (Object.ReferenceEquals(Me.RemoteTransactionDetailIDField, value) = false) Then
                    Me.RemoteTransactionDetailIDField = value
                    Me.RaisePropertyChanged("RemoteTransactionDetailID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.TransactionGUIDField
            End Get
            Set
                ' Stays Guid.Empty until it is assigned or read from a message that contains it.
                If (Me.TransactionGUIDField.Equals(value) = false) Then
                    Me.TransactionGUIDField = value
                    Me.RaisePropertyChanged("TransactionGUID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters need no subscriber
        ''' check. It is Protected so a derived class can announce changes to its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each call creates new event args carrying the name as a string literal, so the
            ' literals in the setters must match the property names for bindings to refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to a save of transaction details; it carries only a DetailResultCode, with no message
    ''' or identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionDetailsResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class wsSaveRemoteTransactionDetailsResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The enum's default is 0, which is Success, so a reply lacking the DetailResultCode
        ''' element deserializes as Success.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DetailResultCodeField As wsSaveRemoteTransactionDetailsResponse.DetailResultCodes
        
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
        Public Property DetailResultCode() As wsSaveRemoteTransactionDetailsResponse.DetailResultCodes
            Get
                Return Me.DetailResultCodeField
            End Get
            Set
                ' Enum compared by value, so assigning Failure over Failure raises nothing.
                If (Me.DetailResultCodeField.Equals(value) = false) Then
                    Me.DetailResultCodeField = value
                    Me.RaisePropertyChanged("DetailResultCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' The dotted contract name ties this nested enum to its outer contract on the wire, and it
        ''' must stay exactly as the other end expects.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionDetailsResponse.DetailResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum DetailResultCodes
            
            ''' <summary>
            ''' EnumMember without Value sends the member name, for example the text Success rather
            ''' than the number 0. Renaming a member therefore breaks the exchange, while the
            ''' numbers matter only inside this program. A received name not listed here makes
            ''' deserialization throw.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' Failure is the only other outcome this contract can express; no detail text travels
            ''' with it.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply listing phone providers together with an overall result code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetPhoneProvidersResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class GetPhoneProvidersResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Remains Nothing when the reply has no such element, so enumerating it needs a Nothing
        ''' check first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneProvidersField As System.Collections.Generic.List(Of wsPhonePRovider)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultCodeField As GetPhoneProvidersResponse.ResultCodes
        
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
        Public Property PhoneProviders() As System.Collections.Generic.List(Of wsPhonePRovider)
            Get
                Return Me.PhoneProvidersField
            End Get
            Set
                ' Only replacing the whole list raises PropertyChanged. Add, Remove or Clear on
                ' the current list change its contents with no notification, because the reference
                ' stays the same.
                If (Object.ReferenceEquals(Me.PhoneProvidersField, value) = false) Then
                    Me.PhoneProvidersField = value
                    Me.RaisePropertyChanged("PhoneProviders")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultCode() As GetPhoneProvidersResponse.ResultCodes
            Get
                Return Me.ResultCodeField
            End Get
            Set
                ' ResultCode and PhoneProviders are set independently. Nothing here stops a
                ' Failure reply from carrying a list, or a Success reply from carrying Nothing.
                If (Me.ResultCodeField.Equals(value) = false) Then
                    Me.ResultCodeField = value
                    Me.RaisePropertyChanged("ResultCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' Same members as DetailResultCodes but under a separate contract name, so the two enums
        ''' are not interchangeable on the wire.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="GetPhoneProvidersResponse.ResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResultCodes
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' One provider entry, pairing a display name with an integer code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsPhonePRovider", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class wsPhonePRovider
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Defaults to 0 when the element is absent, which cannot be told apart from a provider
        ''' whose code really is 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProviderCodeField As Integer
        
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
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Compared by instance, so reloading providers and assigning fresh strings with
                ' equal text still raises the event.
                If (Object.ReferenceEquals(Me.NameField, value) = false) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProviderCode() As Integer
            Get
                Return Me.ProviderCodeField
            End Get
            Set
                If (Me.ProviderCodeField.Equals(value) = false) Then
                    Me.ProviderCodeField = value
                    Me.RaisePropertyChanged("ProviderCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each contract class declares its own event and raiser instead of sharing a base, so a
        ''' change to notification has to be repeated in each class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outcome of sending a deposit to a phone provider: a Response enum plus two free-text
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SendDepositToPhoneProviderResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class SendDepositToPhoneProviderResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Typed as String rather than a number, so whatever text arrives is kept as it is; it
        ''' stays Nothing when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' Nothing in this class links Response to ErrorCode or Message. Response defaults to
        ''' Success (0) when its element is absent, even if the strings carry text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As SendDepositToPhoneProviderResult.Responses
        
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
        Public Property ErrorCode() As String
            Get
                Return Me.ErrorCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorCodeField, value) = false) Then
                    Me.ErrorCodeField = value
                    Me.RaisePropertyChanged("ErrorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) = false) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As SendDepositToPhoneProviderResult.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Enum compared by value, so assigning the current response again raises nothing.
                If (Me.ResponseField.Equals(value) = false) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' Follows the same rule as DetailResultCodes: member names, not numbers, travel on the
        ''' wire under this dotted contract name.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="SendDepositToPhoneProviderResult.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' Renaming Success or Failure here would make replies that carry the old names fail to
            ''' deserialize.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
End Namespace
