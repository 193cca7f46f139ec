' Data contracts for replies about phone-provider checks of residents and family members, web
' account creation, lookup, update and password change, and web deposit imports. Each class keeps
' private fields behind public properties. When a reply is read, the data-contract serializer
' fills these fields through the setters. Each data-member setter stores the new value and raises
' PropertyChanged only when the value differs by its comparison. Outcomes travel as nested enums
' exchanged by member name, except in the deposit import reply, which uses a Boolean and a string.
' Members a reply carries that these classes do not define are kept in ExtensionData.
Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' Reply of the resident check against the phone provider. Response gives the overall outcome,
    ''' while ErrorCode and Message carry the detail, and each may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ConfirmResidentWithPhoneProviderResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class ConfirmResidentWithPhoneProviderResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ExtensionDataObject is excluded from the Serializable formatter path. It is only kept
        ''' across data-contract serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Serializable formatter path tolerates this field being absent from older payloads.
        ''' It then leaves the field at its default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorCodeField As String
        
        ''' <summary>
        ''' Optional like ErrorCodeField. When the reply has no IsActive element, the setter is
        ''' never reached and the flag stays False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsActiveField As Boolean
        
        ''' <summary>
        ''' Message stays Nothing when the reply has no Message element, so code that displays it
        ''' must allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' This field starts at 0, which is Success. A reply that leaves out Response therefore
        ''' reads as Success, not Failure, because no setter call ever changes it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As ConfirmResidentWithPhoneProviderResult.Responses
        
        ''' <summary>
        ''' This holds members the service sends that this contract does not know, so they survive a
        ''' round trip back to the service. Unlike the other setters, it raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this while reading and reads it back while writing.
                ' Setting it to Nothing drops any unknown members from the next send.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property, so deserialization goes through this setter. It raises
        ''' PropertyChanged only if a handler is already attached.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorCode() As String
            Get
                Return Me.ErrorCodeField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning an equal string
                ' that is a different instance still raises ErrorCode again. Only the same
                ' instance, or Nothing over Nothing, stays silent.
                If (Object.ReferenceEquals(Me.ErrorCodeField, value) <> true) Then
                    ' The value is stored before the event is raised, so a handler that reads
                    ' ErrorCode back inside the event sees the new value and not the old one.
                    Me.ErrorCodeField = value
                    Me.RaisePropertyChanged("ErrorCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No DataMember gives an Order, so the serializer writes members alphabetically:
        ''' ErrorCode, IsActive, Message, Response. Renaming a property changes both its element
        ''' name and its place in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Return Me.IsActiveField
            End Get
            Set
                ' Boolean.Equals compares values, so setting the same value raises nothing.
                If (Me.IsActiveField.Equals(value) <> true) Then
                    Me.IsActiveField = value
                    Me.RaisePropertyChanged("IsActive")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name defaults to the property name, so this member matches replies only
        ''' while it keeps the exact name Message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Compared by reference, so an equal but distinct Message string raises the event
                ' again.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    ' The field is stored first, so handlers see the updated Message.
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired is not set, so a missing Response is not an error and the default held in
        ''' ResponseField stands.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As ConfirmResidentWithPhoneProviderResult.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Enum Equals compares the stored member with the new one. Reassigning Success
                ' over Success raises nothing, while going from Success to Failure raises Response
                ' once.
                If (Me.ResponseField.Equals(value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bound views subscribe here. The event is raised only when a setter stores a different
        ''' value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on the
        ''' thread that set the property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each call builds a new event args object carrying the name exactly as the setter
            ' passed it. Binding matches on that string, so it must equal the property name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' The contract name includes the outer class, giving
        ''' ConfirmResidentWithPhoneProviderResult.Responses. This keeps it apart from the other
        ''' nested enums that are also called Responses.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="ConfirmResidentWithPhoneProviderResult.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            ''' <summary>
            ''' The serializer sends the member name, not the number, because no Value is given.
            ''' Renaming a member breaks matching with the service even if the number stays the
            ''' same. A value that is not one of these members cannot be serialized.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' Failure is 1 and is sent as the name Failure. If a reply carries a name this enum
            ''' lacks, reading the reply fails instead of mapping the name to a number.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply of the family-member check against the phone provider. It is laid out like the
    ''' resident reply, but it carries IsValid in place of IsActive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ConfirmFamilyWithPhoneProviderResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class ConfirmFamilyWithPhoneProviderResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As in the resident reply, this field is kept only by the data-contract path and is left
        ''' out of the Serializable one.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorCodeField As String
        
        ''' <summary>
        ''' IsValidField stays False when the reply omits IsValid, so a missing flag reads as not
        ''' valid.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsValidField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' Like the resident reply, this starts at 0, Success, so an omitted Response is taken as
        ''' Success.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As ConfirmFamilyWithPhoneProviderResult.Responses
        
        ''' <summary>
        ''' Setting this raises no PropertyChanged. Only the data-member properties announce
        ''' changes.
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
        ''' In alphabetical order this contract writes ErrorCode, IsValid, Message, Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrorCode() As String
            Get
                Return Me.ErrorCodeField
            End Get
            Set
                ' Compared by reference, so an equal but distinct ErrorCode string raises the
                ' event again.
                If (Object.ReferenceEquals(Me.ErrorCodeField, value) <> true) Then
                    Me.ErrorCodeField = value
                    Me.RaisePropertyChanged("ErrorCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsValid() As Boolean
            Get
                Return Me.IsValidField
            End Get
            Set
                ' Boolean equality: going from False to True raises IsValid once, and assigning
                ' True again raises nothing.
                If (Me.IsValidField.Equals(value) <> true) Then
                    Me.IsValidField = value
                    Me.RaisePropertyChanged("IsValid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Reference comparison: changing Nothing to a string raises Message, and assigning
                ' the same instance again does not.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As ConfirmFamilyWithPhoneProviderResult.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Going from Failure back to Success raises the event, and Success over Success
                ' stays silent.
                If (Me.ResponseField.Equals(value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers here hear about ErrorCode, IsValid, Message and Response, never ExtensionData.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is Protected, so a subclass can raise PropertyChanged for names of its own. The
        ''' name it gets is passed on unchecked.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' The contract name is prefixed with ConfirmFamilyWithPhoneProviderResult, so it does not
        ''' clash with the resident enum, although both are called Responses and have the same two
        ''' members.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="ConfirmFamilyWithPhoneProviderResult.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply to creating a web account. A single Result enum carries the whole outcome, with no
    ''' message or error code beside it, so callers branch on its four members alone.
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateWebAccountResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class CreateWebAccountResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0, Success, when the reply omits Result.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As CreateWebAccountResult.Results
        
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
        ''' The only data member, called Result rather than Response as in the neighbouring classes.
        ''' The element name follows the property name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Result() As CreateWebAccountResult.Results
            Get
                Return Me.ResultField
            End Get
            Set
                ' Moving from AccountAlreadyExists (2) to InvalidSecurityToken (3) raises Result
                ' once, and setting the same member again does nothing.
                If (Me.ResultField.Equals(value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for Result, the one property that announces changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' Nested under CreateWebAccountResult, and its contract name says so, which keeps it apart
        ''' from the Responses enums.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="CreateWebAccountResult.Results", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Results
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' Failure is 1 here, as in the phone-provider enums, but 2 in
            ''' UpdateWebAccountResponse.Responses.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
            
            ''' <summary>
            ''' This is reported apart from Failure, so a duplicate account can be told from other
            ''' failures by this member alone.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountAlreadyExists = 2
            
            ''' <summary>
            ''' Only the name travels, so InvalidSecurityToken becomes 3 here whatever number the
            ''' other side uses for it.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidSecurityToken = 3
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply to asking whether a web account exists. Its Response enum has three outcomes, so an
    ''' existence check must test for AccountExists itself. Treating anything other than
    ''' AccountDoesNotExist as existing would count RuntimeError as existing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetWebAccountExistsResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class GetWebAccountExistsResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts at 0, which here is AccountExists, so a reply missing Response reads as an
        ''' existing account.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As GetWebAccountExistsResponse.Responses
        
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
        ''' This is the only data member in the contract, so element order plays no part here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As GetWebAccountExistsResponse.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Going from AccountDoesNotExist (1) to RuntimeError (2) raises Response once.
                If (Me.ResponseField.Equals(value) <> true) Then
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
        ''' Unlike the other enums, its 0 member is AccountExists and not a success value.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="GetWebAccountExistsResponse.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            ''' <summary>
            ''' Being 0, this is also what a new instance holds before Response is set.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountExists = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountDoesNotExist = 1
            
            ''' <summary>
            ''' RuntimeError is separate from AccountDoesNotExist. A lookup that failed does not say
            ''' whether the account is missing.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            RuntimeError = 2
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply to updating a web account, carrying only the Response enum. Its members use different
    ''' numbers from those in the other result enums.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateWebAccountResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class UpdateWebAccountResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The default of 0 is Success, so an omitted Response reads as an applied update.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As UpdateWebAccountResponse.Responses
        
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
        ''' The serializer goes through this setter while reading, so a handler attached afterwards
        ''' never sees that first assignment.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As UpdateWebAccountResponse.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Assigning the current member again is silent. Changing from AccountDoesNotExist
                ' (1) to Failure (2) raises Response once.
                If (Me.ResponseField.Equals(value) <> true) Then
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
        ''' The contract name is prefixed with UpdateWebAccountResponse, so it does not clash with
        ''' the other Responses enums.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="UpdateWebAccountResponse.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            ''' <summary>
            ''' Only this member means the update was applied. Both other members leave the account
            ''' as it was on the service side.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 0
            
            ''' <summary>
            ''' AccountDoesNotExist is 1 here and in GetWebAccountExistsResponse.Responses, but 3 in
            ''' ChangeWebAccountPasswordResult.Responses.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountDoesNotExist = 1
            
            ''' <summary>
            ''' Failure is 2 here but 1 in the other result enums. Compare members of this enum by
            ''' name, never by raw number across types.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 2
        End Enum
    End Class
    
    ''' <summary>
    ''' Reply to a web deposit import. This is the only result here with a Boolean outcome and no
    ''' enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WebDepositImportedResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class WebDepositImportedResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of the Serializable path, like the other extensionData fields.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Free text, not an enum, so any string or Nothing can arrive and no set of allowed values
        ''' is enforced.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As String
        
        ''' <summary>
        ''' Stays False when the reply omits Success, so a missing flag reads as a failed import.
        ''' This is the reverse of the enum replies, whose default of 0 is a success member in most
        ''' of them.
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
        
        ''' <summary>
        ''' Alphabetical member order puts Response before Success in the written XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As String
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Compared by reference, as with the other string properties. An equal but
                ' distinct string raises Response again.
                If (Object.ReferenceEquals(Me.ResponseField, value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Going from False to True raises Success once, and assigning True again stays
                ' silent.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised the same way as in the other classes: with no handler attached, nothing happens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to changing a web account password. Its Responses enum has four members, and their
    ''' names, not their numbers, must agree with the other side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ChangeWebAccountPasswordResult", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class ChangeWebAccountPasswordResult
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts at 0, Succes, so an omitted Response reads as a successful change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As ChangeWebAccountPasswordResult.Responses
        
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
        Public Property Response() As ChangeWebAccountPasswordResult.Responses
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Going from Failure (1) to AccountDoesNotExist (3) raises Response once, and
                ' assigning the same member again is silent.
                If (Me.ResponseField.Equals(value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for Response, and only when its member actually changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' The contract name is prefixed with ChangeWebAccountPasswordResult, so it stays distinct
        ''' from CreateWebAccountResult.Results despite their shared member names.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="ChangeWebAccountPasswordResult.Responses", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
        Public Enum Responses
            
            ''' <summary>
            ''' Sent as the name Succes, spelled exactly as here, so both sides must use this
            ''' spelling. Code testing this enum must write Succes.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Succes = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 1
            
            ''' <summary>
            ''' InvalidSecurityToken is 2 here but 3 in CreateWebAccountResult.Results, so the
            ''' numbers are not shared between result types.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            InvalidSecurityToken = 2
            
            ''' <summary>
            ''' AccountDoesNotExist is 3 here and comes after InvalidSecurityToken, while
            ''' UpdateWebAccountResponse.Responses gives it 1.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            AccountDoesNotExist = 3
        End Enum
    End Class
End Namespace
