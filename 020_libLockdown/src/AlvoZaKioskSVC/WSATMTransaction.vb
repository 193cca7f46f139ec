' Defines a transaction record that is sent to and received from a web service under the
' WebDeposits data-contract namespace. It carries depositor identity and address, card and
' gift-card details, per-item quantities, fee and receipt settings, and export status. Every
' public value is a property over a private backing field: the DataContractSerializer reads and
' writes the properties, while the SerializableAttribute path stores the backing fields directly.
' Each setter compares the incoming value with the stored one and, only when they differ, stores
' it and then calls RaisePropertyChanged, so listeners already see the new value when the event
' fires. No member validates its input or ties one field to another.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' The Name and Namespace in DataContractAttribute set the XML element name and namespace used
    ''' on the wire, and they must match what the service expects, so renaming the class in code is
    ''' harmless but changing these strings breaks exchange with the service. SerializableAttribute
    ''' adds a second, field-based serialization path alongside the data contract.
    ''' DebuggerStepThroughAttribute makes the debugger step over these accessors.
    ''' GeneratedCodeAttribute marks the class as tool output, so hand edits can be lost when it is
    ''' regenerated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WSATMTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class WSATMTransaction
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements that arrived from the service but match no DataMember here, so a newer
        ''' contract's extra data survives a read and write round trip. NonSerializedAttribute keeps
        ''' it out of the field-based Serializable path, which means that path drops such extra
        ''' data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalFieldAttribute lets the field-based Serializable path read older streams that
        ''' lack this field without throwing; the field is then left at its type default. The same
        ''' attribute sits on every data field below for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ATMReceiptNumberField As String
        
        ''' <summary>
        ''' Stored as a whole Integer; nothing in this class derives it from the fee fields or the
        ''' quantity fields, so any relation between them has to be kept by the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountInmateReceivesField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCAuthorizationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCExpirationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCLocationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCTransactionIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DLNumberField As String
        
        ''' <summary>
        ''' A missing DOB element during deserialization leaves this at the default Date, because
        ''' none of the DataMember attributes set IsRequired, so callers should not read the default
        ''' as a real birth date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOBField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DatePostedField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositCommentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorAddress2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorFirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorLastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepositorZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FeeAmountField As Integer
        
        ''' <summary>
        ''' Value type, so it can never be Nothing; an incoming message without this element leaves
        ''' it at its default Guid value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GUIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GiftCardNumberField As String
        
        ''' <summary>
        ''' Defaults to False on a new instance or when the element is absent from an incoming
        ''' message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsExportedField As Boolean
        
        ''' <summary>
        ''' Nothing until it is set; it is an ordinary string with no link to IsExported in this
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastExportErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OtherFeeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneAccountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneProviderIDField As Integer
        
        ''' <summary>
        ''' The quantity fields Qty1 through QtyCredit are independent Integers; no code here sums
        ''' them, bounds them or rejects negative values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty1Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty10Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty100Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty20Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty5Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Qty50Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QtyCreditField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptTargetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiptTypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentInternalIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionTypeField As Integer
        
        ''' <summary>
        ''' Implements IExtensibleDataObject. The serializer fills this during deserialization and
        ''' reads it back when serializing, and it raises no PropertyChanged because it is not a
        ''' data value of the record.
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
        ''' DataMemberAttribute is on the property, not the field, so the DataContractSerializer
        ''' goes through the getter and setter. With no Name it uses the property name as the
        ''' element name, and with no Order members are written in ordinal alphabetical order. That
        ''' is why ATMCode and ATMReceiptNumber come before AmountInmateReceives: upper-case T sorts
        ''' before lower-case m.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMCode() As String
            Get
                Return Me.ATMCodeField
            End Get
            Set
                ' ReferenceEquals tests instance identity, not text. Assigning a different string
                ' object with the same text, such as a string built at run time equal to "X" over
                ' a stored literal "X", still stores it and raises the event. Assigning the same
                ' instance, or Nothing over Nothing, does neither. Every string property below
                ' follows this rule.
                If (Object.ReferenceEquals(Me.ATMCodeField, value) <> true) Then
                    Me.ATMCodeField = value
                    Me.RaisePropertyChanged("ATMCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ATMReceiptNumber() As String
            Get
                Return Me.ATMReceiptNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ATMReceiptNumberField, value) <> true) Then
                    Me.ATMReceiptNumberField = value
                    Me.RaisePropertyChanged("ATMReceiptNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AmountInmateReceives() As Integer
            Get
                Return Me.AmountInmateReceivesField
            End Get
            Set
                ' For value types the check uses Equals, so it compares values: setting 5 when 5
                ' is stored does nothing, while 5 to 6 stores and notifies. Integer properties
                ' accept any value, including negatives.
                If (Me.AmountInmateReceivesField.Equals(value) <> true) Then
                    Me.AmountInmateReceivesField = value
                    Me.RaisePropertyChanged("AmountInmateReceives")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCAuthorization() As String
            Get
                Return Me.CCAuthorizationField
            End Get
            Set
                ' Same identity-based check as the other string setters; a value differing only in
                ' case or whitespace is stored and reported as a change.
                If (Object.ReferenceEquals(Me.CCAuthorizationField, value) <> true) Then
                    Me.CCAuthorizationField = value
                    Me.RaisePropertyChanged("CCAuthorization")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCExpiration() As String
            Get
                Return Me.CCExpirationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CCExpirationField, value) <> true) Then
                    Me.CCExpirationField = value
                    Me.RaisePropertyChanged("CCExpiration")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCLocation() As String
            Get
                Return Me.CCLocationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CCLocationField, value) <> true) Then
                    Me.CCLocationField = value
                    Me.RaisePropertyChanged("CCLocation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCNumber() As String
            Get
                Return Me.CCNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CCNumberField, value) <> true) Then
                    Me.CCNumberField = value
                    Me.RaisePropertyChanged("CCNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCTransactionID() As String
            Get
                Return Me.CCTransactionIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CCTransactionIDField, value) <> true) Then
                    Me.CCTransactionIDField = value
                    Me.RaisePropertyChanged("CCTransactionID")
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
        Public Property DOB() As Date
            Get
                Return Me.DOBField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. If the stored value is a Local
                ' time and the same instant-tick value arrives as Utc, Equals returns True,
                ' nothing is stored and the old Kind is kept.
                If (Me.DOBField.Equals(value) <> true) Then
                    Me.DOBField = value
                    Me.RaisePropertyChanged("DOB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DatePosted() As Date
            Get
                Return Me.DatePostedField
            End Get
            Set
                ' Same tick-only comparison as DOB; a value that differs only in Kind is not
                ' stored and raises no event.
                If (Me.DatePostedField.Equals(value) <> true) Then
                    Me.DatePostedField = value
                    Me.RaisePropertyChanged("DatePosted")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositComment() As String
            Get
                Return Me.DepositCommentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositCommentField, value) <> true) Then
                    Me.DepositCommentField = value
                    Me.RaisePropertyChanged("DepositComment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Depositor() As String
            Get
                Return Me.DepositorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorField, value) <> true) Then
                    Me.DepositorField = value
                    Me.RaisePropertyChanged("Depositor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorAddress() As String
            Get
                Return Me.DepositorAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorAddressField, value) <> true) Then
                    Me.DepositorAddressField = value
                    Me.RaisePropertyChanged("DepositorAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorAddress2() As String
            Get
                Return Me.DepositorAddress2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorAddress2Field, value) <> true) Then
                    Me.DepositorAddress2Field = value
                    Me.RaisePropertyChanged("DepositorAddress2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorCity() As String
            Get
                Return Me.DepositorCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorCityField, value) <> true) Then
                    Me.DepositorCityField = value
                    Me.RaisePropertyChanged("DepositorCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorFirstName() As String
            Get
                Return Me.DepositorFirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorFirstNameField, value) <> true) Then
                    Me.DepositorFirstNameField = value
                    Me.RaisePropertyChanged("DepositorFirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorLastName() As String
            Get
                Return Me.DepositorLastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorLastNameField, value) <> true) Then
                    Me.DepositorLastNameField = value
                    Me.RaisePropertyChanged("DepositorLastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorPhone() As String
            Get
                Return Me.DepositorPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorPhoneField, value) <> true) Then
                    Me.DepositorPhoneField = value
                    Me.RaisePropertyChanged("DepositorPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorState() As String
            Get
                Return Me.DepositorStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorStateField, value) <> true) Then
                    Me.DepositorStateField = value
                    Me.RaisePropertyChanged("DepositorState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DepositorZIP() As String
            Get
                Return Me.DepositorZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DepositorZIPField, value) <> true) Then
                    Me.DepositorZIPField = value
                    Me.RaisePropertyChanged("DepositorZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FeeAmount() As Integer
            Get
                Return Me.FeeAmountField
            End Get
            Set
                If (Me.FeeAmountField.Equals(value) <> true) Then
                    Me.FeeAmountField = value
                    Me.RaisePropertyChanged("FeeAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GUID() As System.Guid
            Get
                Return Me.GUIDField
            End Get
            Set
                ' Guid.Equals compares all sixteen bytes, so only a truly different identifier is
                ' stored and reported.
                If (Me.GUIDField.Equals(value) <> true) Then
                    Me.GUIDField = value
                    Me.RaisePropertyChanged("GUID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GiftCardNumber() As String
            Get
                Return Me.GiftCardNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GiftCardNumberField, value) <> true) Then
                    Me.GiftCardNumberField = value
                    Me.RaisePropertyChanged("GiftCardNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsExported() As Boolean
            Get
                Return Me.IsExportedField
            End Get
            Set
                ' Only a real flip between True and False stores the value and raises
                ' PropertyChanged; setting the current value again is ignored.
                If (Me.IsExportedField.Equals(value) <> true) Then
                    Me.IsExportedField = value
                    Me.RaisePropertyChanged("IsExported")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastExportError() As String
            Get
                Return Me.LastExportErrorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastExportErrorField, value) <> true) Then
                    Me.LastExportErrorField = value
                    Me.RaisePropertyChanged("LastExportError")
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
                ' Any Integer is accepted here; the class holds no list of valid provider
                ' identifiers.
                If (Me.PhoneProviderIDField.Equals(value) <> true) Then
                    Me.PhoneProviderIDField = value
                    Me.RaisePropertyChanged("PhoneProviderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty1() As Integer
            Get
                Return Me.Qty1Field
            End Get
            Set
                ' Follows the same compare, store, then notify order as the other Integer setters,
                ' so handlers reading Qty1 during the event see the new count.
                If (Me.Qty1Field.Equals(value) <> true) Then
                    Me.Qty1Field = value
                    Me.RaisePropertyChanged("Qty1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty10() As Integer
            Get
                Return Me.Qty10Field
            End Get
            Set
                If (Me.Qty10Field.Equals(value) <> true) Then
                    Me.Qty10Field = value
                    Me.RaisePropertyChanged("Qty10")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty100() As Integer
            Get
                Return Me.Qty100Field
            End Get
            Set
                If (Me.Qty100Field.Equals(value) <> true) Then
                    Me.Qty100Field = value
                    Me.RaisePropertyChanged("Qty100")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty20() As Integer
            Get
                Return Me.Qty20Field
            End Get
            Set
                If (Me.Qty20Field.Equals(value) <> true) Then
                    Me.Qty20Field = value
                    Me.RaisePropertyChanged("Qty20")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty5() As Integer
            Get
                Return Me.Qty5Field
            End Get
            Set
                If (Me.Qty5Field.Equals(value) <> true) Then
                    Me.Qty5Field = value
                    Me.RaisePropertyChanged("Qty5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Qty50() As Integer
            Get
                Return Me.Qty50Field
            End Get
            Set
                If (Me.Qty50Field.Equals(value) <> true) Then
                    Me.Qty50Field = value
                    Me.RaisePropertyChanged("Qty50")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property QtyCredit() As Integer
            Get
                Return Me.QtyCreditField
            End Get
            Set
                ' Like the other quantity setters, this takes any Integer and does not update any
                ' total or fee field.
                If (Me.QtyCreditField.Equals(value) <> true) Then
                    Me.QtyCreditField = value
                    Me.RaisePropertyChanged("QtyCredit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptName() As String
            Get
                Return Me.ReceiptNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiptNameField, value) <> true) Then
                    Me.ReceiptNameField = value
                    Me.RaisePropertyChanged("ReceiptName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiptTarget() As String
            Get
                Return Me.ReceiptTargetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiptTargetField, value) <> true) Then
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
                If (Me.ReceiptTypeField.Equals(value) <> true) Then
                    Me.ReceiptTypeField = value
                    Me.RaisePropertyChanged("ReceiptType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentID() As String
            Get
                Return Me.ResidentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResidentIDField, value) <> true) Then
                    Me.ResidentIDField = value
                    Me.RaisePropertyChanged("ResidentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentInternalID() As String
            Get
                Return Me.ResidentInternalIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResidentInternalIDField, value) <> true) Then
                    Me.ResidentInternalIDField = value
                    Me.RaisePropertyChanged("ResidentInternalID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransactionType() As Integer
            Get
                Return Me.TransactionTypeField
            End Get
            Set
                If (Me.TransactionTypeField.Equals(value) <> true) Then
                    Me.TransactionTypeField = value
                    Me.RaisePropertyChanged("TransactionType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declares the INotifyPropertyChanged event. Handlers attached to this instance are
        ''' invoked synchronously from the setters, on whatever thread assigns the property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for its own members. The setters
        ''' call it after the backing field has already changed, so if a handler throws, the
        ''' exception leaves the setter while the new value stays stored.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent in Visual Basic does nothing when no handler is attached, so setters
            ' called during deserialization, before anyone can subscribe to a new instance, raise
            ' no error. The event carries the property name string passed by each setter, which
            ' must match the property name for bindings to refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
