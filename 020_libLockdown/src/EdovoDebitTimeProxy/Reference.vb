' Defines the data contracts read back from a transactions service. A transaction response holds a
' message, an array of resident transactions, a nested code-and-text sub-response and a success or
' failure code. The sub-response, a single resident transaction, a confirmation transaction and a
' confirmation response that wraps one sub-response are each defined as their own classes. Every
' class has a private optional backing field per member, plus a data-member property whose setter
' stores the value and raises PropertyChanged only when it differs from the old one:
' reference-typed members are compared by object identity and value-typed members by Equals. Each
' class also keeps unmapped XML elements in ExtensionData, so they survive a read-then-write round
' trip.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Runtime.Serialization


Namespace EdovoDebitTimeProxy
    
    ''' <summary>
    ''' Top-level transaction result. The ResponseCode enum is nested inside it, so the enum's
    ''' contract name is scoped to this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoResidentTransactionResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Class EdovoResidentTransactionResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the data contract serializer could not map to a member. NonSerialized
        ''' keeps it out of the binary serialization that the Serializable attribute allows, so
        ''' extension data is lost on that path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary streams that lack this field still deserialize, in which case
        ''' the field keeps its default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' The serializer supplies the array whole. When the element is absent the field stays
        ''' Nothing, so callers must check it before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResidentTransactionsField() As libLockdown.EdovoDebitTimeProxy.EdovoResidentTransaction
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As libLockdown.EdovoDebitTimeProxy.EdovoSubResponse
        
        ''' <summary>
        ''' If the response omits this element the field keeps its default of 0, which reads as
        ''' Failure. A missing code therefore looks the same as an explicit failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseCodeField As libLockdown.EdovoDebitTimeProxy.EdovoResidentTransactionResponse.ResponseCodeEnum
        
        ''' <summary>
        ''' Browsable false hides this property from property grids. Its setter raises no change
        ''' event, unlike the data members.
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
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Because the check is by reference, assigning a different string instance with
                ' the same text, such as a newly built "OK" over an existing "OK", still raises
                ' the event.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResidentTransactions() As libLockdown.EdovoDebitTimeProxy.EdovoResidentTransaction()
            Get
                Return Me.ResidentTransactionsField
            End Get
            Set
                ' Only replacing the array reference raises the event; changing an element inside
                ' the current array raises nothing here.
                If (Object.ReferenceEquals(Me.ResidentTransactionsField, value) <> true) Then
                    Me.ResidentTransactionsField = value
                    Me.RaisePropertyChanged("ResidentTransactions")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The nested sub-response has its own PropertyChanged, and changes to its Code or Text are
        ''' not forwarded through this class's event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As libLockdown.EdovoDebitTimeProxy.EdovoSubResponse
            Get
                Return Me.ResponseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResponseField, value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResponseCode() As libLockdown.EdovoDebitTimeProxy.EdovoResidentTransactionResponse.ResponseCodeEnum
            Get
                Return Me.ResponseCodeField
            End Get
            Set
                ' Enum Equals compares the underlying values: setting Success over Success raises
                ' nothing, while Failure to Success raises once.
                If (Me.ResponseCodeField.Equals(value) <> true) Then
                    Me.ResponseCodeField = value
                    Me.RaisePropertyChanged("ResponseCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each data-member setter raises this on a real change. It passes the property name as a
        ''' literal string, which has to be updated by hand if the property is renamed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed;
            ' handlers run synchronously on the setter's thread.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' Because EnumMember is given no Value, the member names travel on the wire, not 0 and 1.
        ''' Renaming a member therefore changes the contract, and a name the enum does not define
        ''' cannot be read.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="EdovoResidentTransactionResponse.ResponseCodeEnum", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
        Public Enum ResponseCodeEnum As Integer
            
            ''' <summary>
            ''' Zero is also what an unset ResponseCode field holds.
            ''' </summary>
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' A code-and-text pair, used both inside the transaction response and as the confirmation
    ''' result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoSubResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Class EdovoSubResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A plain integer with no enum, so this class leaves its meaning to the caller; an absent
        ''' element leaves it at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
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
        Public Property Code() As Integer
            Get
                Return Me.CodeField
            End Get
            Set
                ' Int32.Equals is value equality. Setting 3 twice raises the event only on the
                ' first assignment.
                If (Me.CodeField.Equals(value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set
                ' As with the other strings, an equal but separate instance still counts as a
                ' change.
                If (Object.ReferenceEquals(Me.TextField, value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One entry of ResidentTransactions. Its TransID is a String, unlike the Integer TransID of
    ''' the confirmation transaction, so matching the two needs a conversion.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoResidentTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Class EdovoResidentTransaction
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Decimal keeps amounts exact: ten additions of 0.10 give exactly 1.00.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AmountField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FullNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InmateIDField As String
        
        ''' <summary>
        ''' When unset or absent, this holds Date.MinValue rather than Nothing, because Date is a
        ''' value type.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransIDField As String
        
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
        Public Property Amount() As Decimal
            Get
                Return Me.AmountField
            End Get
            Set
                ' Decimal.Equals compares value, not scale. Setting 5.00 over 5.0 counts as no
                ' change, so no event fires and the stored 5.0 keeps its single decimal place.
                If (Me.AmountField.Equals(value) <> true) Then
                    Me.AmountField = value
                    Me.RaisePropertyChanged("Amount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FullName() As String
            Get
                Return Me.FullNameField
            End Get
            Set
                ' Checked by reference like the other strings; setting Nothing over Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.FullNameField, value) <> true) Then
                    Me.FullNameField = value
                    Me.RaisePropertyChanged("FullName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InmateID() As String
            Get
                Return Me.InmateIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InmateIDField, value) <> true) Then
                    Me.InmateIDField = value
                    Me.RaisePropertyChanged("InmateID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransDate() As Date
            Get
                Return Me.TransDateField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Assigning the same tick count
                ' tagged Utc over one tagged Local raises nothing, and the old Kind stays.
                If (Me.TransDateField.Equals(value) <> true) Then
                    Me.TransDateField = value
                    Me.RaisePropertyChanged("TransDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransID() As String
            Get
                Return Me.TransIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TransIDField, value) <> true) Then
                    ' A string id is compared by reference, not by its text.
                    Me.TransIDField = value
                    Me.RaisePropertyChanged("TransID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each change event carries this instance as sender and the property name as a literal.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A confirmation entry made of an action string, a text string and an integer transaction id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoConfirmationTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Class EdovoConfirmationTransaction
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
        ''' <summary>
        ''' An absent element leaves 0, which this class cannot tell apart from a real id of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransIDField As Integer
        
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
        Public Property Action() As String
            Get
                Return Me.ActionField
            End Get
            Set
                ' Action is free text; nothing in this class limits it to a fixed set of values.
                If (Object.ReferenceEquals(Me.ActionField, value) <> true) Then
                    Me.ActionField = value
                    Me.RaisePropertyChanged("Action")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TextField, value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TransID() As Integer
            Get
                Return Me.TransIDField
            End Get
            Set
                ' Value comparison: the event fires only when the integer actually changes.
                If (Me.TransIDField.Equals(value) <> true) Then
                    Me.TransIDField = value
                    Me.RaisePropertyChanged("TransID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises synchronously, with the changed property's name as the argument.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries no code of its own, only the sub-response held in Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoConfirmationResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services"),  _
     System.SerializableAttribute()>  _
    Public Class EdovoConfirmationResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As libLockdown.EdovoDebitTimeProxy.EdovoSubResponse
        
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
        ''' Result stays Nothing when the element is absent, so check it before reading Result.Code
        ''' or Result.Text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Result() As libLockdown.EdovoDebitTimeProxy.EdovoSubResponse
            Get
                Return Me.ResultField
            End Get
            Set
                ' Replacing Result with a different object raises the event even if that object
                ' holds the same code and text.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' A handler that throws stops the setter after the field has already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
