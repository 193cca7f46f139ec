' Carries an email code and an encrypted answer as the data contract AccessToken.AnswerComponents
' in the libWeb namespace, for exchange with a WCF service. Setters for both data members raise
' PropertyChanged only when the stored value changes. ExtensionData keeps members the contract
' does not declare, so they survive a round trip.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace AlvoZaKioskSVC
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AccessToken.AnswerComponents", [Namespace]:="http://schemas.datacontract.org/2004/07/libWeb")>  _
    Public Structure AccessTokenAnswerComponents
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization; it holds only unknown data-contract members captured
        ''' during deserialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary payloads that lack this field still deserialize, which leaves
        ''' it at zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncryptedAnswerField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailCode() As Integer
            Get
                Return Me.EmailCodeField
            End Get
            Set
                ' Integer Equals compares values, so storing 5 over 5 raises nothing.
                If (Me.EmailCodeField.Equals(value) <> true) Then
                    Me.EmailCodeField = value
                    Me.RaisePropertyChanged("EmailCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EncryptedAnswer() As String
            Get
                Return Me.EncryptedAnswerField
            End Get
            Set
                ' Compares references, not text, so an equal string held in a different instance
                ' still raises the event, while Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.EncryptedAnswerField, value) <> true) Then
                    Me.EncryptedAnswerField = value
                    Me.RaisePropertyChanged("EncryptedAnswer")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The sender passed to handlers is a boxed copy of this structure, not the variable
        ''' itself.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
End Namespace
