' Defines the data contracts and the client used to call a remote tokenized debit card service
' over WCF. Five serializable structures carry batch-transaction, transaction-history and
' work-release-graduate data, and TokenizedDebitCardsClient exposes each service operation. A
' caller fills a request structure and passes it, with a token and an integer email code, to a
' client method. The method hands all three unchanged to ClientBase's channel and returns the
' deserialized response structure, either directly or as a Task. Each structure raises
' PropertyChanged only when a setter changes its field, and keeps unrecognized incoming members in
' ExtensionData so they survive a round trip.
Namespace TokenizedDebitCardsService
    
    ''' <summary>
    ''' The wire name is the dotted "ITokenizedDebitCards.BatchTransaction" in the Services contract
    ''' namespace, not the VB type name. DataContractSerializer matches on these attribute values,
    ''' so the structure can be renamed freely, but editing Name or Namespace stops messages from
    ''' binding to it. Serializable and the OptionalField marks below also let formatter-based
    ''' serializers handle the type.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.BatchTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Structure ITokenizedDebitCardsBatchTransaction
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized, so a formatter-based serialization drops whatever unknown members
        ''' DataContractSerializer stored here. Only the data-contract path round-trips them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' Amount at its default of 0 instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CardProxyNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReferenceNumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionDateField As Date
        
        ''' <summary>
        ''' DataContractSerializer fills this on read with members it has no property for, and
        ''' writes them back out on send. The setter deliberately raises no PropertyChanged.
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
        ''' DataMember puts the property on the wire under its own name "Amount". Because IsRequired
        ''' is left false, a message without it leaves the field at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Amount() As Long
            Get
                Return Me.AmountField
            End Get
            Set
                ' The field is stored, and the event fires, only on a real change. For example,
                ' setting 500 over 500 does nothing, while setting 750 over 500 stores 750 and
                ' raises "Amount".
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchID() As Integer
            Get
                Return Me.BatchIDField
            End Get
            Set
                ' Integer Equals compares values, so reassigning the current BatchID is silent. A
                ' structure created with New starts at 0, so setting 0 first raises nothing
                ' either.
                If (Me.BatchIDField.Equals(value) <> true) Then
                    Me.BatchIDField = value
                    Me.RaisePropertyChanged("BatchID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CardProxyNumber() As String
            Get
                Return Me.CardProxyNumberField
            End Get
            Set
                ' Strings are compared by reference, not by contents. Two distinct String objects
                ' both holding the same text count as different, so the field is replaced and
                ' "CardProxyNumber" is raised. Nothing over Nothing counts as the same reference
                ' and stays silent.
                If (Object.ReferenceEquals(Me.CardProxyNumberField, value) <> true) Then
                    Me.CardProxyNumberField = value
                    Me.RaisePropertyChanged("CardProxyNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReferenceNumber() As Integer
            Get
                Return Me.ReferenceNumberField
            End Get
            Set
                ' Same value-equality guard as BatchID. Only a differing integer updates the field
                ' and notifies listeners.
                If (Me.ReferenceNumberField.Equals(value) <> true) Then
                    Me.ReferenceNumberField = value
                    Me.RaisePropertyChanged("ReferenceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransactionDate() As Date
            Get
                Return Me.TransactionDateField
            End Get
            Set
                ' Date.Equals compares tick counts, so two Dates with equal ticks but a different
                ' Kind count as equal, and no change is recorded. A new structure holds
                ' Date.MinValue here until set.
                If (Me.TransactionDateField.Equals(value) <> true) Then
                    Me.TransactionDateField = value
                    Me.RaisePropertyChanged("TransactionDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In a structure, the handler list lives in the hidden PropertyChangedEvent field. A copy
        ''' made after subscribing carries the same handlers, but subscribing on a copy, such as a
        ''' ByVal parameter, leaves the original without them.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is public, so outside code can raise notifications without changing anything. Me is
        ''' boxed when passed as sender, so a handler that edits the sender changes a copy, not this
        ''' structure.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local before the Nothing test. A handler removed between
            ' the test and the call therefore cannot cause a null invocation.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' The request for GetTransactionHistory. It names the card through ProxyCardName and passes
    ''' HistoryDate and HistoryTime as plain integers, which the service interprets. It is sent by
    ''' value, so the client method works on its own copy.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.GetTransactionHistoryRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Structure ITokenizedDebitCardsGetTransactionHistoryRequest
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The default is 0 when the caller never sets it or a formatter stream omits the field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HistoryDateField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HistoryTimeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProxyCardNameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The integer is sent exactly as set, with no range or format checks on this side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HistoryDate() As Integer
            Get
                Return Me.HistoryDateField
            End Get
            Set
                ' Only a changed integer is stored and announced. Setting 0 on a fresh request is
                ' silent because 0 is already the default.
                If (Me.HistoryDateField.Equals(value) <> true) Then
                    Me.HistoryDateField = value
                    Me.RaisePropertyChanged("HistoryDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HistoryTime() As Integer
            Get
                Return Me.HistoryTimeField
            End Get
            Set
                If (Me.HistoryTimeField.Equals(value) <> true) Then
                    Me.HistoryTimeField = value
                    Me.RaisePropertyChanged("HistoryTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProxyCardName() As String
            Get
                Return Me.ProxyCardNameField
            End Get
            Set
                ' The reference comparison means that assigning an equal but separately built
                ' string still raises "ProxyCardName".
                If (Object.ReferenceEquals(Me.ProxyCardNameField, value) <> true) Then
                    Me.ProxyCardNameField = value
                    Me.RaisePropertyChanged("ProxyCardName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The snapshot-then-invoke order guards against the handler list going empty between
            ' the test and the call.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' The reply to GetTransactionHistory: Success and ErrorMessage report the outcome, and
    ''' HistoryDate and HistoryTime come back as integers. Success defaults to False, so a reply
    ''' that lacks that member reads as a failure.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.GetTransactionHistoryResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Structure ITokenizedDebitCardsGetTransactionHistoryResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ErrorMessage stays Nothing unless the service sends it, so callers reading its text
        ''' should allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HistoryDateField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HistoryTimeField As Integer
        
        ''' <summary>
        ''' A Boolean that defaults to False, both on a structure created with New and when the wire
        ''' message omits the member.
        ''' </summary>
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
                ' The same reference check as the other string setters, so an equal message text
                ' in a new String instance still notifies.
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HistoryDate() As Integer
            Get
                Return Me.HistoryDateField
            End Get
            Set
                ' HistoryDate and HistoryTime are separate members, so a listener that needs both
                ' will see two notifications when both change.
                If (Me.HistoryDateField.Equals(value) <> true) Then
                    Me.HistoryDateField = value
                    Me.RaisePropertyChanged("HistoryDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HistoryTime() As Integer
            Get
                Return Me.HistoryTimeField
            End Get
            Set
                If (Me.HistoryTimeField.Equals(value) <> true) Then
                    Me.HistoryTimeField = value
                    Me.RaisePropertyChanged("HistoryTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Flipping False to True stores the value and raises "Success". Assigning True
                ' again is ignored.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each structure carries its own copy of this helper and of the event, because
            ' structures cannot inherit from a shared base.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' The request for WorkReleaseGraduate carries only ProxyCardName. Every other part of the call
    ''' comes from the token and email code that the client method takes.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.WorkReleaseGraduateRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Structure ITokenizedDebitCardsWorkReleaseGraduateRequest
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Left as Nothing unless set. Nothing is then what gets serialized for this member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProxyCardNameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProxyCardName() As String
            Get
                Return Me.ProxyCardNameField
            End Get
            Set
                ' Replaced, and announced, whenever the new value is a different String reference,
                ' even if the text is equal.
                If (Object.ReferenceEquals(Me.ProxyCardNameField, value) <> true) Then
                    Me.ProxyCardNameField = value
                    Me.RaisePropertyChanged("ProxyCardName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' The reply to WorkReleaseGraduate carries only the outcome: Success and ErrorMessage. Both
    ''' default to False and Nothing when the service omits them.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.WorkReleaseGraduateResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Structure ITokenizedDebitCardsWorkReleaseGraduateResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This is the only text in the reply, so on failure it is where any explanation from the
        ''' service appears.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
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
                ' A string reference check guards the store and the "ErrorMessage" notification.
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
                ' A value check means only a real change of the Boolean raises "Success".
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Listeners must subscribe on the same structure instance whose setters are called, or
            ' this local copy will be Nothing and nothing fires.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    '''<summary>
    '''Client Proxy class for the ITokenizedDebitCards service.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class TokenizedDebitCardsClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards)
        Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards
        
        ''' <summary>
        ''' ClientBase looks up this contract's client endpoint in the application configuration. It
        ''' needs exactly one matching endpoint; with none or several, construction fails.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named client endpoint from configuration, for when several endpoints exist for
        ''' the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration's binding and behaviors, but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The same as the string overload, but takes a ready-made EndpointAddress, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from a binding and an address, with no configuration
        ''' file lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Forwards straight to ClientBase's channel, which opens on first use. Faults and
        ''' communication errors reach the caller unchanged. After a communication failure the
        ''' channel is faulted, and the client must be replaced, not reused.
        ''' </summary>
        Public Function ActivateAndLoad(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.ActivateAndLoad
            Return MyBase.Channel.ActivateAndLoad(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Returns the channel's Task without awaiting it. The call does not block, and any
        ''' exception appears when the Task is awaited or its result is read.
        ''' </summary>
        Public Function ActivateAndLoadAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.ActivateAndLoadAsync
            Return MyBase.Channel.ActivateAndLoadAsync(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' All parameters pass through untouched. The token and email code are not checked or
        ''' changed on this side, so the service alone decides what they accept.
        ''' </summary>
        Public Function AccountInquiry(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.AccountInquiry
            Return MyBase.Channel.AccountInquiry(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The awaitable form of AccountInquiry, sharing the same channel and therefore the same
        ''' open or faulted state as the synchronous calls.
        ''' </summary>
        Public Function AccountInquiryAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.AccountInquiryAsync
            Return MyBase.Channel.AccountInquiryAsync(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Sends a void request and returns the service's void response. The request structure is
        ''' copied on the way in, so later edits by the caller do not affect this call.
        ''' </summary>
        Public Function UnloadForVoid(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsVoidRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsVoidResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.UnloadForVoid
            Return MyBase.Channel.UnloadForVoid(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Asynchronous UnloadForVoid. The Task completes with the deserialized reply or carries
        ''' the fault.
        ''' </summary>
        Public Function UnloadForVoidAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsVoidRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsVoidResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.UnloadForVoidAsync
            Return MyBase.Channel.UnloadForVoidAsync(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Forwards the batch request as is. The reply type is whatever the channel deserializes
        ''' for GetBatches.
        ''' </summary>
        Public Function GetBatches(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.GetBatches
            Return MyBase.Channel.GetBatches(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The Task form of GetBatches. Separate calls share one channel instance held by
        ''' ClientBase.
        ''' </summary>
        Public Function GetBatchesAsync(ByVal token As String, ByVal emailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.GetBatchesAsync
            Return MyBase.Channel.GetBatchesAsync(token, emailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Load, ActivateAndLoad, RegisterPerDiemCard, RegisterDirectDepositCard and SetPINAndLoad
        ''' all take the same load request type and return the same activate-and-load reply type.
        ''' Which service operation runs depends only on which of these methods is called.
        ''' </summary>
        Public Function Load(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.Load
            Return MyBase.Channel.Load(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The non-blocking counterpart of Load, using the same request and reply types.
        ''' </summary>
        Public Function LoadAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.LoadAsync
            Return MyBase.Channel.LoadAsync(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Sends the history request and returns its reply structure. Callers should check Success
        ''' before trusting HistoryDate and HistoryTime.
        ''' </summary>
        Public Function GetTransactionHistory(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetTransactionHistoryRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetTransactionHistoryResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.GetTransactionHistory
            Return MyBase.Channel.GetTransactionHistory(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The awaitable GetTransactionHistory. Its reply structure arrives as the Task's result.
        ''' </summary>
        Public Function GetTransactionHistoryAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetTransactionHistoryRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsGetTransactionHistoryResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.GetTransactionHistoryAsync
            Return MyBase.Channel.GetTransactionHistoryAsync(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Passes the card name request to the service and returns its Success and ErrorMessage
        ''' reply.
        ''' </summary>
        Public Function WorkReleaseGraduate(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.WorkReleaseGraduate
            Return MyBase.Channel.WorkReleaseGraduate(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The Task-returning WorkReleaseGraduate. An exception is held in the Task instead of
        ''' being thrown here.
        ''' </summary>
        Public Function WorkReleaseGraduateAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.WorkReleaseGraduateAsync
            Return MyBase.Channel.WorkReleaseGraduateAsync(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Uses the shared load request. The method name alone tells the service which operation is
        ''' meant.
        ''' </summary>
        Public Function RegisterPerDiemCard(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.RegisterPerDiemCard
            Return MyBase.Channel.RegisterPerDiemCard(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The asynchronous RegisterPerDiemCard, with the same types and the same channel.
        ''' </summary>
        Public Function RegisterPerDiemCardAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.RegisterPerDiemCardAsync
            Return MyBase.Channel.RegisterPerDiemCardAsync(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' It has the same signature as RegisterPerDiemCard, so the compiler cannot catch a call to
        ''' the wrong one of the two.
        ''' </summary>
        Public Function RegisterDirectDepositCard(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.RegisterDirectDepositCard
            Return MyBase.Channel.RegisterDirectDepositCard(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The Task form of RegisterDirectDepositCard. It forwards without awaiting.
        ''' </summary>
        Public Function RegisterDirectDepositCardAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.RegisterDirectDepositCardAsync
            Return MyBase.Channel.RegisterDirectDepositCardAsync(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' Another operation on the shared load request and reply. No PIN handling happens here;
        ''' the channel carries the request as given.
        ''' </summary>
        Public Function SetPINAndLoad(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.SetPINAndLoad
            Return MyBase.Channel.SetPINAndLoad(Token, EmailCode, RequestInfo)
        End Function
        
        ''' <summary>
        ''' The awaitable SetPINAndLoad, returning the channel's Task untouched.
        ''' </summary>
        Public Function SetPINAndLoadAsync(ByVal Token As String, ByVal EmailCode As Integer, ByVal RequestInfo As libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest) As System.Threading.Tasks.Task(Of libLockdown.TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse) Implements libLockdown.TokenizedDebitCardsService.ITokenizedDebitCards.SetPINAndLoadAsync
            Return MyBase.Channel.SetPINAndLoadAsync(Token, EmailCode, RequestInfo)
        End Function
    End Class
End Namespace
