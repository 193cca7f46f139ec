' Defines the data contracts exchanged with a remote service: an inmate record, a response
' carrying a status and a message, and a response carrying a status and a balance. Each type keeps
' its values in private backing fields and exposes them through properties. A setter assigns and
' raises PropertyChanged only when the new value differs from the stored one, so observers are
' told once per real change. Each type also implements IExtensibleDataObject, so incoming members
' that the class does not declare are kept in ExtensionData and written out again on
' re-serialization. The Order and IsRequired settings on the data members fix the element order on
' the wire and which elements must be present.
Option Strict On
Option Explicit On


Namespace CSGDebitTimeProxy
    
    ''' <summary>
    ''' Inmate record. Birthday and IsActive are value types marked IsRequired, so deserializing a
    ''' message that lacks either one fails. The string members are optional, and because
    ''' EmitDefaultValue is False they are left out of the output when they are Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CSGInmate", [Namespace]:="http://tempuri.org/")>  _
    Public Class CSGInmate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unknown members read from incoming messages. NonSerialized keeps it out of
        ''' formatter serialization under the Serializable attribute, while the data contract
        ''' serializer reaches it through the interface property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter payloads that lack this field still deserialize; the same
        ''' applies to each string field marked this way.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        ''' <summary>
        ''' This field has no OptionalField attribute because Birthday is a required member of the
        ''' contract.
        ''' </summary>
        Private BirthdayField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhonePasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocationField As String
        
        Private IsActiveField As Boolean
        
        ''' <summary>
        ''' Unlike the data properties, this setter stores the value without raising
        ''' PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                ' This is a reference comparison. Assigning an equal string held in a different
                ' instance still counts as a change and raises the event, whereas assigning the
                ' same instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        ''' <summary>
        ''' FirstName and LastName have no Order, so the data contract serializer writes them first
        ''' in alphabetical order. The ordered members follow: Birthday (2), ID (3), PhonePassword
        ''' (4), Location (5), IsActive (6).
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=2, IsRequired:=true)>  _
        Public Property Birthday() As Date
            Get
                Return Me.BirthdayField
            End Get
            Set
                ' This is a value comparison, so assigning the same date again raises no event.
                If (Me.BirthdayField.Equals(value) <> true) Then
                    Me.BirthdayField = value
                    Me.RaisePropertyChanged("Birthday")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property ID() As String
            Get
                Return Me.IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IDField, value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property PhonePassword() As String
            Get
                Return Me.PhonePasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhonePasswordField, value) <> true) Then
                    Me.PhonePasswordField = value
                    Me.RaisePropertyChanged("PhonePassword")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Location() As String
            Get
                Return Me.LocationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LocationField, value) <> true) Then
                    Me.LocationField = value
                    Me.RaisePropertyChanged("Location")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=6, IsRequired:=true)>  _
        Public Property IsActive() As Boolean
            Get
                Return Me.IsActiveField
            End Get
            Set
                If (Me.IsActiveField.Equals(value) <> true) Then
                    Me.IsActiveField = value
                    Me.RaisePropertyChanged("IsActive")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The handler is copied into a local before the Nothing test, so a handler removed on
        ''' another thread between the test and the call cannot lead to invoking Nothing.
        ''' PropertyChangedEvent is the backing field that VB creates for the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Generic service reply. status has no Order, so it is written before message (Order 1), and
    ''' both are left out when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CSGInmateSyncApiResponse", [Namespace]:="http://tempuri.org/")>  _
    Public Class CSGInmateSyncApiResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.statusField, value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Balance reply. balance is a required Decimal, so a reply without it fails to deserialize;
    ''' status is optional.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CSGInmateBalanceApiResponse", [Namespace]:="http://tempuri.org/")>  _
    Public Class CSGInmateBalanceApiResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As String
        
        Private balanceField As Decimal
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.statusField, value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=1, IsRequired:=true)>  _
        Public Property balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set
                ' Decimal equality compares numeric value, so changing 1.0 to 1.00 counts as no
                ' change and raises no event.
                If (Me.balanceField.Equals(value) <> true) Then
                    Me.balanceField = value
                    Me.RaisePropertyChanged("balance")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
