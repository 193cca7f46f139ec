' Defines the value-type messages exchanged with a tokenized debit card service through the
' DataContractSerializer. There are request and response pairs for an account inquiry, a void and
' a batch listing, plus a batch record nested inside the batch response. Each structure keeps a
' private backing field per wire member and exposes it through a property marked as a data member.
' Each setter raises PropertyChanged only when it sees the stored value as changed. The three
' responses share a Success flag and an ErrorMessage string next to their payload.
' GetBatchesResponse carries an array of Batch structures, each holding its own array of
' transaction records, and every structure keeps an ExtensionData slot so undeclared elements
' survive a read and re-write.
Namespace TokenizedDebitCardsService
    
    ''' <summary>
    ''' The DataContract Name and Namespace fix the XML names the service expects. The Visual Basic
    ''' name of the structure can change without touching the wire format, but editing either
    ''' attribute value stops messages from matching. DebuggerStepThrough makes the debugger step
    ''' over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.AccountInquiryRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsAccountInquiryRequest
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization driven by
        ''' SerializableAttribute. Only the data contract path uses it: elements it does not
        ''' recognise are stored here on read and written back out on write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a payload that lacks this field succeed,
        ''' leaving the field Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProxyCardNameField As String
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids, since it is IExtensibleDataObject
        ''' plumbing rather than message content.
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
        ''' DataMember without a Name uses the property name as the element name, so renaming
        ''' ProxyCardName changes the wire contract. Without IsRequired, a message lacking the
        ''' element deserializes with the property left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProxyCardName() As String
            Get
                Return Me.ProxyCardNameField
            End Get
            Set
                ' Strings are compared by reference, not by content. If the field holds "A" and a
                ' separately built "A" is assigned, the test sees two instances, so it stores and
                ' raises anyway. Assigning the same instance, or Nothing over Nothing, skips both
                ' the store and the event.
                If (Object.ReferenceEquals(Me.ProxyCardNameField, value) <> true) Then
                    Me.ProxyCardNameField = value
                    ' The literal must match the property name exactly, because listeners that
                    ' bind by name compare against this string.
                    Me.RaisePropertyChanged("ProxyCardName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is a structure, assigning it or passing it ByVal copies the event's handler
        ''' list along with the fields. A handler attached to one copy is not raised by setters
        ''' called on another copy.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Public, so code outside the structure can raise a notification for any name. RaiseEvent
        ''' does nothing when no handler is attached, so calling this with no subscribers neither
        ''' fails nor needs a check first.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passing Me as the sender boxes a copy of this structure, so a handler that modifies
            ' the sender changes that boxed copy, not the value whose setter ran.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Response to the account inquiry. Its payload is AmountString, carried as text rather than a
    ''' number, next to the Success and ErrorMessage pair.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.AccountInquiryResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsAccountInquiryResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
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
        ''' Nothing here parses or checks the format of AmountString. A caller converting it to a
        ''' number must handle whatever text the service sends, including Nothing when the element
        ''' is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AmountString() As String
            Get
                Return Me.AmountStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AmountStringField, value) <> true) Then
                    Me.AmountStringField = value
                    Me.RaisePropertyChanged("AmountString")
                End If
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
        
        ''' <summary>
        ''' Success defaults to False when the element is missing from the message, so an absent
        ''' flag reads the same as an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Value types compare with Equals. Setting Success to True when it already holds
                ' True raises nothing; changing False to True stores the value and raises
                ' "Success" once.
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
    ''' Void request. It carries an amount as a Long alongside three string members, all optional on
    ''' the wire, so a missing element leaves 0 or Nothing rather than failing deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.VoidRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsVoidRequest
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountLongField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LockdownTransactionIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProxyCardNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentGUIDField As String
        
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
        Public Property AmountLong() As Long
            Get
                Return Me.AmountLongField
            End Get
            Set
                ' Example: with AmountLong at 0, assigning 500 stores it and raises "AmountLong".
                ' Assigning 500 again leaves the field and listeners untouched. A missing element
                ' leaves 0, which cannot be told apart from an explicit 0.
                If (Me.AmountLongField.Equals(value) <> true) Then
                    Me.AmountLongField = value
                    Me.RaisePropertyChanged("AmountLong")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LockdownTransactionID() As String
            Get
                Return Me.LockdownTransactionIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LockdownTransactionIDField, value) <> true) Then
                    Me.LockdownTransactionIDField = value
                    Me.RaisePropertyChanged("LockdownTransactionID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProxyCardName() As String
            Get
                Return Me.ProxyCardNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProxyCardNameField, value) <> true) Then
                    Me.ProxyCardNameField = value
                    Me.RaisePropertyChanged("ProxyCardName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ResidentGUID is held as a String, not a Guid, so no format check happens here. Any text,
        ''' including an empty string, is stored and serialized as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentGUID() As String
            Get
                Return Me.ResidentGUIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResidentGUIDField, value) <> true) Then
                    Me.ResidentGUIDField = value
                    Me.RaisePropertyChanged("ResidentGUID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Void response. It carries only the Success and ErrorMessage pair, with no payload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.VoidResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsVoidResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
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
    ''' Batch listing request. Its only member is SinceDate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.GetBatchesRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsGetBatchesRequest
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SinceDateField As String
        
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
        ''' SinceDate is a String rather than a Date, so this structure neither parses nor formats
        ''' it. The text assigned is the text serialized, and Nothing is stored without error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SinceDate() As String
            Get
                Return Me.SinceDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SinceDateField, value) <> true) Then
                    Me.SinceDateField = value
                    Me.RaisePropertyChanged("SinceDate")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' Response to the batch listing. Batches is an array of Batch structures, so each element is a
    ''' value stored inside the array itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.GetBatchesResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsGetBatchesResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchesField As ITokenizedDebitCardsBatch()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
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
        ''' When the element is absent, Batches stays Nothing rather than becoming an empty array,
        ''' so callers must check before iterating.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Batches() As ITokenizedDebitCardsBatch()
            Get
                Return Me.BatchesField
            End Get
            Set
                ' Only the array reference is compared. Replacing the array with a new one raises
                ' "Batches" even if the contents are equal. Writing into an element of the current
                ' array, as in Batches(0).BatchID = 7, changes that element in place without
                ' raising anything on this response.
                If (Object.ReferenceEquals(Me.BatchesField, value) <> true) Then
                    Me.BatchesField = value
                    Me.RaisePropertyChanged("Batches")
                End If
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
    ''' Batch record nested in GetBatchesResponse. It holds an amount as a Long, a Date, an Integer
    ''' ID and its own transaction array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ITokenizedDebitCards.Batch", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Structure ITokenizedDebitCardsBatch
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchAmountField As Long
        
        ''' <summary>
        ''' When the element is absent, BatchDate stays at the Date default, #1/1/0001#.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionsField As ITokenizedDebitCardsBatchTransaction()
        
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
        Public Property BatchAmount() As Long
            Get
                Return Me.BatchAmountField
            End Get
            Set
                If (Me.BatchAmountField.Equals(value) <> true) Then
                    Me.BatchAmountField = value
                    Me.RaisePropertyChanged("BatchAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchDate() As Date
            Get
                Return Me.BatchDateField
            End Get
            Set
                ' DateTime.Equals compares ticks only. Assigning the same instant with a different
                ' Kind counts as unchanged, so the new Kind is not stored and "BatchDate" is not
                ' raised.
                If (Me.BatchDateField.Equals(value) <> true) Then
                    Me.BatchDateField = value
                    Me.RaisePropertyChanged("BatchDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchID() As Integer
            Get
                Return Me.BatchIDField
            End Get
            Set
                ' Example: a batch deserialized without a BatchID element holds 0. Assigning 0
                ' raises nothing, while assigning 12 stores it and raises "BatchID".
                If (Me.BatchIDField.Equals(value) <> true) Then
                    Me.BatchIDField = value
                    Me.RaisePropertyChanged("BatchID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like Batches, Transactions is Nothing when the element is absent. The setter's reference
        ''' test ignores changes made inside the existing array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Transactions() As ITokenizedDebitCardsBatchTransaction()
            Get
                Return Me.TransactionsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TransactionsField, value) <> true) Then
                    Me.TransactionsField = value
                    Me.RaisePropertyChanged("Transactions")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This notifies handlers attached to this Batch value only. A change to a batch is not
        ''' relayed to handlers on the GetBatchesResponse whose array holds it.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
End Namespace
