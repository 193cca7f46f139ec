' Defines the data shapes and the client for a remote service reached over WCF.
' AccessTokenAnswerComponents is passed as the Credentials argument of ResidentRelease, and
' EdovoRefundResidentResponse carries that call's result back. EdovoDebitTimeProxyClient forwards
' each of its six calls to the channel held by its ClientBase. Each data type keeps its values in
' private OptionalField fields and exposes them through DataMember properties, whose setters raise
' PropertyChanged only when the stored value changes. Incoming elements the contract does not
' declare are kept in ExtensionData, so they are written back out on the next send. The client
' holds no state beyond what ClientBase holds, so opening, closing and faulting follow that base
' class.
Namespace EdovoDebitTimeProxy
    
    ''' <summary>
    ''' A value type whose contract name contains a dot, so the wire name differs from the VB name;
    ''' the DataContract Name must stay as written for the service's element to match.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AccessToken.AnswerComponents", [Namespace]:="http://schemas.datacontract.org/2004/07/libWeb")>  _
    Public Structure AccessTokenAnswerComponents
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Filled by DataContractSerializer with unknown elements on read and written back on
        ''' write; NonSerialized keeps it out of the formatter path that the Serializable attribute
        ''' enables.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still load; a missing
        ''' EmailCode stays at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncryptedAnswerField As String
        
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
        Public Property EmailCode() As Integer
            Get
                Return Me.EmailCodeField
            End Get
            Set
                ' Integer Equals compares values, so assigning 5 over 5 stores nothing and raises
                ' no event.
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
                ' ReferenceEquals tests identity, not content: an equal string held in a different
                ' instance is still stored and still raises the event, while the same instance, or
                ' Nothing over Nothing, raises none.
                If (Object.ReferenceEquals(Me.EncryptedAnswerField, value) <> true) Then
                    Me.EncryptedAnswerField = value
                    Me.RaisePropertyChanged("EncryptedAnswer")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Because this is a structure, the sender passed here is the copy whose setter ran, boxed
        ''' as an Object.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
    ''' <summary>
    ''' The reply of ResidentRelease. ResponseCode is a two-value enum and ReturnCode is a plain
    ''' Integer, and nothing in this class ties one to the other.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EdovoRefundResidentResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
    Public Class EdovoRefundResidentResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccountNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' Decimal keeps the amount exact; an absent element leaves 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReleasedAmountField As Decimal
        
        ''' <summary>
        ''' Stays at its default of 0 when the reply has no ResponseCode, and 0 reads as Failure; a
        ''' reply counts as success only if it carries Success (1) explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseCodeField As EdovoRefundResidentResponse.ResponseCodeEnum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReturnCodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReturnMessageField As String
        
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
        Public Property AccountNumber() As String
            Get
                Return Me.AccountNumberField
            End Get
            Set
                ' Uses the same reference test as the other string setters, so a new string with
                ' equal text still raises the event.
                If (Object.ReferenceEquals(Me.AccountNumberField, value) <> true) Then
                    Me.AccountNumberField = value
                    Me.RaisePropertyChanged("AccountNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReleasedAmount() As Decimal
            Get
                Return Me.ReleasedAmountField
            End Get
            Set
                ' Decimal.Equals compares numeric value, so setting 1.00 over 1.0 counts as no
                ' change; the earlier value and its scale are kept and no event is raised.
                If (Me.ReleasedAmountField.Equals(value) <> true) Then
                    Me.ReleasedAmountField = value
                    Me.RaisePropertyChanged("ReleasedAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResponseCode() As EdovoRefundResidentResponse.ResponseCodeEnum
            Get
                Return Me.ResponseCodeField
            End Get
            Set
                If (Me.ResponseCodeField.Equals(value) <> true) Then
                    Me.ResponseCodeField = value
                    Me.RaisePropertyChanged("ResponseCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReturnCode() As Integer
            Get
                Return Me.ReturnCodeField
            End Get
            Set
                If (Me.ReturnCodeField.Equals(value) <> true) Then
                    Me.ReturnCodeField = value
                    Me.RaisePropertyChanged("ReturnCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReturnMessage() As String
            Get
                Return Me.ReturnMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReturnMessageField, value) <> true) Then
                    Me.ReturnMessageField = value
                    Me.RaisePropertyChanged("ReturnMessage")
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
                    Me.TransIDField = value
                    Me.RaisePropertyChanged("TransID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class or a subclass can raise the event; every setter above
        ''' passes its own property name through here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
        
        ''' <summary>
        ''' Member names travel on the wire as text, so renaming Failure or Success stops the
        ''' service's values from matching, while the numbers 0 and 1 apply only inside this
        ''' program.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
         System.Runtime.Serialization.DataContractAttribute(Name:="EdovoRefundResidentResponse.ResponseCodeEnum", [Namespace]:="http://schemas.datacontra"& _ 
            "ct.org/2004/07/Services")>  _
        Public Enum ResponseCodeEnum As Integer
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Failure = 0
            
            <System.Runtime.Serialization.EnumMemberAttribute()>  _
            Success = 1
        End Enum
    End Class
    
    ''' <summary>
    ''' Each call method hands its arguments unchanged to MyBase.Channel, the proxy that ClientBase
    ''' builds for IEdovoDebitTimeProxy. A sync form blocks until the reply arrives, and an Async
    ''' form returns a Task that completes with the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class EdovoDebitTimeProxyClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy)
        Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy
        
        ''' <summary>
        ''' Takes the binding and address from the application configuration's endpoint for this
        ''' contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Looks up the named endpoint in configuration and then replaces its address with
        ''' remoteAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Uses the given binding and address and reads no configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' SiteCode and Token are sent exactly as given; nothing here checks them for Nothing or
        ''' empty text.
        ''' </summary>
        Public Function GetResidentTransactions(ByVal SiteCode As String, ByVal Token As String) As libLockdown.EdovoDebitTimeProxy.EdovoResidentTransactionResponse Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.GetResidentTransactions
            Return MyBase.Channel.GetResidentTransactions(SiteCode, Token)
        End Function
        
        Public Function GetResidentTransactionsAsync(ByVal SiteCode As String, ByVal Token As String) As System.Threading.Tasks.Task(Of libLockdown.EdovoDebitTimeProxy.EdovoResidentTransactionResponse) Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.GetResidentTransactionsAsync
            Return MyBase.Channel.GetResidentTransactionsAsync(SiteCode, Token)
        End Function
        
        ''' <summary>
        ''' ConfirmationList goes out as an array; Nothing and an empty array both pass through
        ''' unchanged.
        ''' </summary>
        Public Function ConfirmResidentTransaction(ByVal SiteCode As String, ByVal Token As String, ByVal ConfirmationList() As libLockdown.EdovoDebitTimeProxy.EdovoConfirmationTransaction) As libLockdown.EdovoDebitTimeProxy.EdovoConfirmationResponse Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.ConfirmResidentTransaction
            Return MyBase.Channel.ConfirmResidentTransaction(SiteCode, Token, ConfirmationList)
        End Function
        
        Public Function ConfirmResidentTransactionAsync(ByVal SiteCode As String, ByVal Token As String, ByVal ConfirmationList() As libLockdown.EdovoDebitTimeProxy.EdovoConfirmationTransaction) As System.Threading.Tasks.Task(Of libLockdown.EdovoDebitTimeProxy.EdovoConfirmationResponse) Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.ConfirmResidentTransactionAsync
            Return MyBase.Channel.ConfirmResidentTransactionAsync(SiteCode, Token, ConfirmationList)
        End Function
        
        ''' <summary>
        ''' Credentials is a structure passed ByVal, so the call works on a copy of the caller's
        ''' value.
        ''' </summary>
        Public Function ResidentRelease(ByVal SecurityToken As String, ByVal RemoteToken As String, ByVal ResidentID As String, ByVal Endpoint As String, ByVal Credentials As libLockdown.EdovoDebitTimeProxy.AccessTokenAnswerComponents) As libLockdown.EdovoDebitTimeProxy.EdovoRefundResidentResponse Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.ResidentRelease
            Return MyBase.Channel.ResidentRelease(SecurityToken, RemoteToken, ResidentID, Endpoint, Credentials)
        End Function
        
        ''' <summary>
        ''' Returns at once with a Task; the caller must wait for that Task to complete before
        ''' reading ResponseCode or ReleasedAmount from the result.
        ''' </summary>
        Public Function ResidentReleaseAsync(ByVal SecurityToken As String, ByVal RemoteToken As String, ByVal ResidentID As String, ByVal Endpoint As String, ByVal Credentials As libLockdown.EdovoDebitTimeProxy.AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of libLockdown.EdovoDebitTimeProxy.EdovoRefundResidentResponse) Implements libLockdown.EdovoDebitTimeProxy.IEdovoDebitTimeProxy.ResidentReleaseAsync
            Return MyBase.Channel.ResidentReleaseAsync(SecurityToken, RemoteToken, ResidentID, Endpoint, Credentials)
        End Function
    End Class
End Namespace
