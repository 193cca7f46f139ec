' Defines two serializable data contracts: RemoteTransV2, which holds one remote transaction's
' amounts, fees, identifiers, timestamps and client details, and
' wsSaveRemoteTransactionV2Response, which carries back a Success or Failure result code. Both
' classes keep each value in a private backing field and expose it through a DataMember property,
' so the DataContractSerializer reads and writes the property names as element names. Each
' DataMember setter stores a value and raises PropertyChanged only when the value differs from the
' current one, so bound views or other listeners can track edits. Both classes also implement
' IExtensibleDataObject, so elements in an incoming message that neither class declares are kept
' in ExtensionData and written back out when the object is serialized again.
Option Strict On
Option Explicit On


Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' The KnownType list tells the DataContractSerializer which concrete types may appear where a
    ''' member is declared more loosely than its runtime value. This matters here because
    ''' RemoteTransactionID is typed Object: a value whose type is neither a primitive nor listed
    ''' here cannot be serialized or deserialized through that member. Adding a new response or
    ''' collection type to the exchange means adding it to this list, or the serializer rejects it
    ''' at run time. DebuggerStepThrough makes the debugger step over these trivial accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemoteTransV2", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute(),  _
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
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WSATMTransaction))>  _
    Public Class RemoteTransV2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the elements of an incoming message that match no DataMember, so they can be
        ''' written back unchanged. NonSerialized leaves it out of binary serialization under the
        ''' Serializable attribute, because ExtensionDataObject is meant only for data-contract
        ''' round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of an older stream that lacks this field
        ''' succeed, leaving the field at its default value. Fields are declared in the ordinal
        ''' alphabetical order the DataContractSerializer uses when no explicit Order is set, so
        ''' renaming a member also moves it on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMCodeField As String
        
        ''' <summary>
        ''' A missing ATMDatePosted element leaves this at Date.MinValue rather than Nothing,
        ''' because Date is a value type. Callers cannot tell "not sent" from "minimum date" without
        ''' checking for that value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMDatePostedField As Date
        
        ''' <summary>
        ''' The amount and fees are whole Integers with no unit conversion here. Any scaling, for
        ''' example cents to currency, has to happen at the caller. An absent element leaves the
        ''' amount at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DLNumberField As String
        
        ''' <summary>
        ''' Stored and sent as text rather than a Date, so no parsing or format check happens in
        ''' this class. Whatever string the sender produced is passed through as it stands.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateUploadedField As String
        
        ''' <summary>
        ''' An absent or unset Guid member stays Guid.Empty. The Equals test in each Guid setter
        ''' treats a later assignment of Guid.Empty as "no change" and raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorGUIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GCNumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Last4CCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OtherFeeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneAccountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneProviderIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientGUIDField As System.Guid
        
        ''' <summary>
        ''' Typed Object, so its runtime type decides how it serializes. The value is checked
        ''' against the known types declared on the class, and a type not in that list fails.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemoteTransactionIDField As Object
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReversedTransactionGUIDField As System.Guid
        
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
        
        ''' <summary>
        ''' Browsable(False) hides ExtensionData from property grids and designers. It is plumbing
        ''' for the serializer, not a transaction value.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' This setter writes the field directly and raises no PropertyChanged. Replacing
                ' the round-trip data is therefore invisible to listeners.
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMCode() As String
            Get
                Return Me.ATMCodeField
            End Get
            Set
                ' String members are compared by reference, not by text. Assigning a different
                ' string instance with the same characters, for example one read back from a text
                ' box, still counts as a change: it stores the new instance and raises
                ' PropertyChanged. Assigning the very same instance, or Nothing over Nothing, does
                ' nothing.
                If (Object.ReferenceEquals(Me.ATMCodeField, value) <> true) Then
                    Me.ATMCodeField = value
                    Me.RaisePropertyChanged("ATMCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMDatePosted() As Date
            Get
                Return Me.ATMDatePostedField
            End Get
            Set
                ' DateTime.Equals compares only the tick count and ignores Kind. Setting a value
                ' with the same ticks but a different Kind (Local instead of Utc) is treated as
                ' unchanged: the stored Kind stays as it was and no event fires.
                If (Me.ATMDatePostedField.Equals(value) <> true) Then
                    Me.ATMDatePostedField = value
                    Me.RaisePropertyChanged("ATMDatePosted")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As Integer
            Get
                Return Me.AmountField
            End Get
            Set
                ' Value-type members use Equals, so the event fires only on a real numeric change.
                ' For example, setting Amount from 500 to 500 is skipped, while 500 to 501 stores
                ' the value and raises PropertyChanged("Amount").
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CustomerCode() As String
            Get
                Return Me.CustomerCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerCodeField, value) <> true) Then
                    Me.CustomerCodeField = value
                    Me.RaisePropertyChanged("CustomerCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DLNumber() As String
            Get
                Return Me.DLNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DLNumberField, value) <> true) Then
                    Me.DLNumberField = value
                    Me.RaisePropertyChanged("DLNumber")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorGUID() As System.Guid
            Get
                Return Me.DepositorGUIDField
            End Get
            Set
                ' Guid equality is by value, so assigning a freshly parsed Guid with the same
                ' digits as the current one is a no-op. This is unlike the reference test used by
                ' the String members.
                If (Me.DepositorGUIDField.Equals(value) <> true) Then
                    Me.DepositorGUIDField = value
                    Me.RaisePropertyChanged("DepositorGUID")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneProviderID() As Integer
            Get
                Return Me.PhoneProviderIDField
            End Get
            Set
                If (Me.PhoneProviderIDField.Equals(value) <> true) Then
                    Me.PhoneProviderIDField = value
                    Me.RaisePropertyChanged("PhoneProviderID")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemoteTransactionID() As Object
            Get
                Return Me.RemoteTransactionIDField
            End Get
            Set
                ' Uses a reference comparison even though the member is Object. A boxed number is
                ' a new object on every assignment, so setting the same Integer twice raises
                ' PropertyChanged both times. Setting Nothing while the field is already Nothing
                ' does not.
                If (Object.ReferenceEquals(Me.RemoteTransactionIDField, value) <> true) Then
                    Me.RemoteTransactionIDField = value
                    Me.RaisePropertyChanged("RemoteTransactionID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReversedTransactionGUID() As System.Guid
            Get
                Return Me.ReversedTransactionGUIDField
            End Get
            Set
                If (Me.ReversedTransactionGUIDField.Equals(value) <> true) Then
                    Me.ReversedTransactionGUIDField = value
                    Me.RaisePropertyChanged("ReversedTransactionGUID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServerDatePosted() As Date
            Get
                Return Me.ServerDatePostedField
            End Get
            Set
                If (Me.ServerDatePostedField.Equals(value) <> true) Then
                    Me.ServerDatePostedField = value
                    Me.RaisePropertyChanged("ServerDatePosted")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As Integer
            Get
                Return Me.TypeField
            End Get
            Set
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserAgent() As String
            Get
                Return Me.UserAgentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserAgentField, value) <> true) Then
                    Me.UserAgentField = value
                    Me.RaisePropertyChanged("UserAgent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by RaisePropertyChanged with the property's name after its field has been
        ''' updated. Handlers therefore read the new value when they query the property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match the property's own name exactly, because listeners such as
        ''' data bindings match on that string. RaiseEvent does nothing when no handler is attached,
        ''' so calling this with no subscribers is harmless. It is Protected so that a derived class
        ''' can signal changes to its own properties the same way.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of saving a RemoteTransV2 as a single enum value. It declares no KnownType
    ''' list of its own because its only member is an enum nested inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionV2Response", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits"),  _
     System.SerializableAttribute()>  _
    Public Class wsSaveRemoteTransactionV2Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip role as in RemoteTransV2: it keeps undeclared elements from a response
        ''' so they are written back out if this object is serialized again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Left at its default when the ResultCode element is absent. The underlying value 0 is
        ''' Success, so a response that omits the code deserializes as Success, not Failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultCodeField As wsSaveRemoteTransactionV2Response.ResultCodes
        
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
        ''' Exposed under the name "ResultCode". Together with the enum's contract name and the
        ''' namespace on the class, this must match what the other side sends, or the value is
        ''' dropped into ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultCode() As wsSaveRemoteTransactionV2Response.ResultCodes
            Get
                Return Me.ResultCodeField
            End Get
            Set
                ' Enum values compare by their numbers through Equals. Setting Failure while the
                ' field already holds Failure raises nothing, and switching from Success (0) to
                ' Failure (1) raises PropertyChanged("ResultCode").
                If (Me.ResultCodeField.Equals(value) <> true) Then
                    Me.ResultCodeField = value
                    Me.RaisePropertyChanged("ResultCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Exists so the response can take part in the same change-notification pattern as
        ''' RemoteTransV2. It has only one property to report on.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Has the same contract as the method of the same name in RemoteTransV2: pass the exact
        ''' property name, and nothing happens when there are no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' The contract name includes the outer type,
        ''' "wsSaveRemoteTransactionV2Response.ResultCodes", so the enum is matched on the wire
        ''' under that dotted name rather than as plain "ResultCodes".
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="wsSaveRemoteTransactionV2Response.ResultCodes", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum ResultCodes
            
            ''' <summary>
            ''' Only members marked EnumMember can be serialized. An undeclared numeric value stored
            ''' in ResultCode, such as 2, makes the DataContractSerializer throw instead of sending
            ''' a number. Success is 0, which is also the value an uninitialized field holds.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' Failure is 1. Adding a new outcome here needs its own EnumMember attribute, and the
            ''' service must know the same member name, because enum values travel as member names
            ''' and not as numbers.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
End Namespace
