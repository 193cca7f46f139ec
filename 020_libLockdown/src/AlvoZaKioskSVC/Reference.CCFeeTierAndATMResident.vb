' Defines two data-contract types, a fee tier and a resident record, that DataContractSerializer
' reads and writes under the WebDeposits contract namespace. Each public property wraps a private
' backing field, and the serializer works through the DataMember properties, so incoming values
' pass through the same setters callers use. Members the contract does not know are kept in
' ExtensionData and written back on the next serialization, so a round trip does not lose them.
' Setters of the data properties raise PropertyChanged only when the incoming value differs from
' the stored one, so bound views refresh on real changes alone.
Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' Holds one fee tier as plain values: amount bounds, a flat fee, a minimum fee and a
    ''' percentage. No fee is computed in this class. The contract Name and Namespace must match the
    ''' other side exactly, or the serializer will not map incoming elements onto this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WSCCFeeTier", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class WSCCFeeTier
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized makes binary serialization of this Serializable type skip the field. Only
        ''' the data-contract serializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field, which
        ''' then keeps its default of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FlatFeeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MaxAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MinAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MinFeeField As Integer
        
        ''' <summary>
        ''' Stored as Decimal while the other fee and amount fields are Integer, so a fractional
        ''' percentage is held without binary floating-point rounding.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PercentFeeField As Decimal
        
        ''' <summary>
        ''' The setter stores whatever it receives, with no equality check and no PropertyChanged
        ''' event. Browsable(false) keeps the property out of property grids.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FlatFee() As Integer
            Get
                Return Me.FlatFeeField
            End Get
            Set
                ' Stores and notifies only on a real change. Setting FlatFee from 5 to 5 does
                ' nothing, while 5 to 7 stores 7 and raises "FlatFee". The field is written before
                ' the event, so handlers read the new value.
                If (Me.FlatFeeField.Equals(value) <> true) Then
                    Me.FlatFeeField = value
                    ' The string must spell the property name exactly. A rename that misses it
                    ' leaves listeners waiting on a name that is never raised.
                    Me.RaisePropertyChanged("FlatFee")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MaxAmount() As Integer
            Get
                Return Me.MaxAmountField
            End Get
            Set
                ' Follows the same compare-then-notify rule as FlatFee. Nothing checks MaxAmount
                ' against MinAmount, so an inverted range is stored as given.
                If (Me.MaxAmountField.Equals(value) <> true) Then
                    Me.MaxAmountField = value
                    Me.RaisePropertyChanged("MaxAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MinAmount() As Integer
            Get
                Return Me.MinAmountField
            End Get
            Set
                If (Me.MinAmountField.Equals(value) <> true) Then
                    Me.MinAmountField = value
                    Me.RaisePropertyChanged("MinAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MinFee() As Integer
            Get
                Return Me.MinFeeField
            End Get
            Set
                If (Me.MinFeeField.Equals(value) <> true) Then
                    Me.MinFeeField = value
                    Me.RaisePropertyChanged("MinFee")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PercentFee() As Decimal
            Get
                Return Me.PercentFeeField
            End Get
            Set
                ' Decimal.Equals compares numeric value, not scale. Moving from 1.0 to 1.00
                ' therefore counts as no change: the stored value keeps the scale of 1.0 and no
                ' event fires.
                If (Me.PercentFeeField.Equals(value) <> true) Then
                    Me.PercentFeeField = value
                    Me.RaisePropertyChanged("PercentFee")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A VB RaiseEvent with no subscribers does nothing, so the setters work before any handler
        ''' attaches.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived type can raise the same event for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds one resident's identity, status flags and photo reference. Like WSCCFeeTier, it only
    ''' stores values and notifies of changes, with no validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ATMResident", [Namespace]:="http://schemas.datacontract.org/2004/07/WebDeposits")>  _
    Public Class ATMResident
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Serves the same round-trip role as in WSCCFeeTier and is likewise skipped by binary
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' If the member is absent during deserialization, this keeps the Date default of 1 January
        ''' of year 1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BirthdayField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GUIDRefField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InternalIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsFlaggedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhotoFileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrivilegeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WebEntityIDField As Long
        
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
        Public Property Birthday() As Date
            Get
                Return Me.BirthdayField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind. Assigning the same instant with
                ' only its Kind changed is treated as equal, so the old value keeps its old Kind
                ' and no event fires.
                If (Me.BirthdayField.Equals(value) <> true) Then
                    Me.BirthdayField = value
                    Me.RaisePropertyChanged("Birthday")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                ' String setters test reference identity, not text. Assigning a different string
                ' instance with the same characters replaces the field and raises "FirstName",
                ' while assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GUIDRef() As System.Guid
            Get
                Return Me.GUIDRefField
            End Get
            Set
                ' Guid.Equals compares the identifier by value, so only a different identifier
                ' triggers storage and the event.
                If (Me.GUIDRefField.Equals(value) <> true) Then
                    Me.GUIDRefField = value
                    Me.RaisePropertyChanged("GUIDRef")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.IDField
            End Get
            Set
                ' Uses the same reference test as FirstName. A handler that reloads on "ID" may
                ' therefore run even when the text did not change.
                If (Object.ReferenceEquals(Me.IDField, value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InternalID() As String
            Get
                Return Me.InternalIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InternalIDField, value) <> true) Then
                    Me.InternalIDField = value
                    Me.RaisePropertyChanged("InternalID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Return Me.IsActiveField
            End Get
            Set
                ' Boolean flags use the value comparison. Switching IsActive from true to false
                ' raises once, and a second false raises nothing.
                If (Me.IsActiveField.Equals(value) <> true) Then
                    Me.IsActiveField = value
                    Me.RaisePropertyChanged("IsActive")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsFlagged() As Boolean
            Get
                Return Me.IsFlaggedField
            End Get
            Set
                If (Me.IsFlaggedField.Equals(value) <> true) Then
                    Me.IsFlaggedField = value
                    Me.RaisePropertyChanged("IsFlagged")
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
        Public Property PhotoFile() As String
            Get
                Return Me.PhotoFileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhotoFileField, value) <> true) Then
                    Me.PhotoFileField = value
                    Me.RaisePropertyChanged("PhotoFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Privilege is a free-form string here, and no set of allowed values is enforced on
        ''' assignment.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Privilege() As String
            Get
                Return Me.PrivilegeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrivilegeField, value) <> true) Then
                    Me.PrivilegeField = value
                    Me.RaisePropertyChanged("Privilege")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurName() As String
            Get
                Return Me.SurNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurNameField, value) <> true) Then
                    Me.SurNameField = value
                    Me.RaisePropertyChanged("SurName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WebEntityID() As Long
            Get
                Return Me.WebEntityIDField
            End Get
            Set
                ' Compares Long values. Setting 42 over 42 raises no event, while 42 to 43 stores
                ' 43 and raises "WebEntityID".
                If (Me.WebEntityIDField.Equals(value) <> true) Then
                    Me.WebEntityIDField = value
                    Me.RaisePropertyChanged("WebEntityID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by all of the resident's data properties. Handlers receive this instance as
        ''' sender and the changed property's name in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only after the backing field holds the new value, so a handler that reads the
        ''' property back sees the update.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
