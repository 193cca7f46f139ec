' Defines data contracts for a WCF service. A credentials model carries a username and password. A
' response model reports success, a duplicate-transaction flag, an error message, integer balance
' and refund figures, and a transaction id. A list type holds resident models. The serializer
' matches XML names against the Name, Namespace, Order and IsRequired settings, so these must
' agree with the service. Each model keeps unrecognized incoming elements in ExtensionData so they
' survive a round trip, and its setters raise PropertyChanged only when the stored value changes.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SyvedexDebitTimeProxy
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and the DataContract name
    ''' and namespace fix which XML element this class maps to. Serializable also permits binary
    ''' serialization of the fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LanlaLinAuthenticationModel", [Namespace]:="http://soap.syderio.net/"),  _
     System.SerializableAttribute()>  _
    Public Class LanlaLinAuthenticationModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of binary serialization; the data contract
        ''' serializer still carries it through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream lacks this field,
        ''' leaving it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        ''' <summary>
        ''' Browsable false hides this property from designers and property grids.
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
        ''' With EmitDefaultValue false, a Username of Nothing is left out of the XML entirely.
        ''' Username has no Order, so it is written before the ordered Password.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning an equal string held in
                ' a different instance still stores it and raises PropertyChanged, while assigning
                ' Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent with no handlers attached does nothing, so setters can call this whether or
        ''' not anyone listens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LanlaLinResponseModel", [Namespace]:="http://soap.syderio.net/"),  _
     System.SerializableAttribute()>  _
    Public Class LanlaLinResponseModel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the string fields, the Boolean and Integer fields of this class carry no
        ''' OptionalField attribute.
        ''' </summary>
        Private SuccessField As Boolean
        
        Private IsDuplicateTransactionField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        Private CurrentBalanceField As Integer
        
        Private RefundAmountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransactionIdField As String
        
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
        ''' IsRequired makes deserialization fail with a SerializationException when the response
        ''' lacks this element. Success has no Order, so it comes before the members numbered 1 to
        ''' 5.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Boolean value comparison: setting the same value again leaves the field alone
                ' and raises no event.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property IsDuplicateTransaction() As Boolean
            Get
                Return Me.IsDuplicateTransactionField
            End Get
            Set
                If (Me.IsDuplicateTransactionField.Equals(value) <> true) Then
                    Me.IsDuplicateTransactionField = value
                    Me.RaisePropertyChanged("IsDuplicateTransaction")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing is not emitted, and a missing element leaves ErrorMessage as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        ''' Required Integer values read 0 when never set, and that 0 is still written because
        ''' EmitDefaultValue keeps its default of true.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property CurrentBalance() As Integer
            Get
                Return Me.CurrentBalanceField
            End Get
            Set
                If (Me.CurrentBalanceField.Equals(value) <> true) Then
                    Me.CurrentBalanceField = value
                    Me.RaisePropertyChanged("CurrentBalance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property RefundAmount() As Integer
            Get
                Return Me.RefundAmountField
            End Get
            Set
                If (Me.RefundAmountField.Equals(value) <> true) Then
                    Me.RefundAmountField = value
                    Me.RaisePropertyChanged("RefundAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 makes TransactionId the last element, and it is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property TransactionId() As String
            Get
                Return Me.TransactionIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TransactionIdField, value) <> true) Then
                    Me.TransactionIdField = value
                    Me.RaisePropertyChanged("TransactionId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A collection contract in a different XML namespace from the two models above. Each item is
    ''' written as a LanlaLinResidentModel element, and both names must match the service.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfLanlaLinResidentModel", [Namespace]:="http://tempuri.org/", ItemName:="LanlaLinResidentModel"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfLanlaLinResidentModel
        Inherits System.Collections.Generic.List(Of LanlaLinResidentModel)
    End Class
End Namespace
