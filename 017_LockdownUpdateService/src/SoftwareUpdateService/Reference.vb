' Holds the client-side data contracts and a proxy for a remote software update service. Each of
' the three data classes keeps its values in private backing fields. Each property setter stores a
' value only when it differs from the current one, then raises PropertyChanged so listeners see
' just real changes. ExtensionData keeps any members the service sends that these classes do not
' declare, so they are written back out if the object is serialized again.
' SoftwareUpdateServiceClient inherits ClientBase and passes every call, synchronous or
' Task-returning, unchanged to its ISoftwareUpdateService channel; the caller handles faults,
' timeouts and closing the client.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace SoftwareUpdateService
    
    ''' <summary>
    ''' Carries the settings that GetTabletSettings returns. The DataContract Name and Namespace
    ''' must match the service's contract, or the serializer will not map the incoming message to
    ''' this class; renaming the VB class alone does not affect the wire format.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsUpdateTabletSettings", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
    Public Class wsUpdateTabletSettings
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Left out of Serializable-style formatting. DataContractSerializer still fills it through
        ''' the IExtensibleDataObject interface, so unknown service members survive a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable formatter read a stream that lacks this field; the
        ''' Boolean then stays at its default, False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsTabletField As Boolean
        
        ''' <summary>
        ''' Like IsTabletField, this defaults to False when a stream omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private facSleepEnabledField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tabSleepEnabledField As Boolean
        
        ''' <summary>
        ''' Hidden from property grids. Replacing or clearing it drops whatever unknown members were
        ''' kept from the last message received.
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
        ''' The data member name comes from the property name, and matching is case-sensitive. The
        ''' lower-case facSleepEnabled and tabSleepEnabled below must keep their exact spelling to
        ''' stay bound to the service's members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsTablet() As Boolean
            Get
                Return Me.IsTabletField
            End Get
            Set
                ' This change guard means that assigning True when the field is already True
                ' raises no event; only a real transition, False to True or True to False,
                ' notifies listeners.
                If (Me.IsTabletField.Equals(value) <> true) Then
                    Me.IsTabletField = value
                    Me.RaisePropertyChanged("IsTablet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property facSleepEnabled() As Boolean
            Get
                Return Me.facSleepEnabledField
            End Get
            Set
                ' This uses the same value-equality guard as IsTablet, so repeated identical
                ' assignments stay silent.
                If (Me.facSleepEnabledField.Equals(value) <> true) Then
                    Me.facSleepEnabledField = value
                    Me.RaisePropertyChanged("facSleepEnabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tabSleepEnabled() As Boolean
            Get
                Return Me.tabSleepEnabledField
            End Get
            Set
                If (Me.tabSleepEnabledField.Equals(value) <> true) Then
                    Me.tabSleepEnabledField = value
                    Me.RaisePropertyChanged("tabSleepEnabled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the property setters after the backing field has changed, so a handler that
        ''' reads the property sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so no null check is needed.
        ''' The string passed in must match the property name exactly, or bound listeners will
        ''' ignore the notification.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Result of UpdateCurrentVersion: a Success flag plus an optional Message text. Both fields
    ''' are optional, so an absent Success reads as False.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsUpdateVersionResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
    Public Class wsUpdateVersionResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This field stays Nothing when the message carries no Message element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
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
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' The change guard compares string references, not contents. A new string with the
                ' same text, such as a second "OK" built at run time, counts as a change and
                ' raises the event. Assigning Nothing when the field is already Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' This is a value comparison, unlike the reference check used for Message.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Result of RefurbishKiosk. It has the same shape as wsUpdateVersionResponse but is a separate
    ''' contract with its own Name, so the two are not interchangeable when deserializing.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsRefurbishResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/Services")>  _
    Public Class wsRefurbishResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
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
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Because the guard compares references, as in wsUpdateVersionResponse.Message,
                ' equal text held in a different string instance still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The proxy holds no state of its own beyond what ClientBase manages. Each method hands its
    ''' arguments to MyBase.Channel and returns the channel's result, so communication and fault
    ''' exceptions reach the caller unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SoftwareUpdateServiceClient
        Inherits System.ServiceModel.ClientBase(Of Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService)
        Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService
        
        ''' <summary>
        ''' With no arguments, ClientBase takes the endpoint for ISoftwareUpdateService from the
        ''' application's configuration file.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This selects a named endpoint element from configuration; use it when more than one
        ''' endpoint is configured for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address string replaces the address of the named configured endpoint; its binding
        ''' and behaviors still come from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This builds the client entirely in code, with no configuration file needed; the caller
        ''' supplies both the binding and the address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This performs a blocking round trip. Type, Identifier and Version are sent as given, and
        ''' the meaning of the returned wsUpdateResponse is decided by the service.
        ''' </summary>
        Public Function CheckForUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateResponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.CheckForUpdate
            Return MyBase.Channel.CheckForUpdate(Token, Type, Identifier, Version, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' Returns at once with a Task; any communication or service fault appears when the Task is
        ''' awaited, not when this method is called.
        ''' </summary>
        Public Function CheckForUpdateAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateResponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.CheckForUpdateAsync
            Return MyBase.Channel.CheckForUpdateAsync(Token, Type, Identifier, Version, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' Unlike CheckForUpdate, this sends no Version, only the caller's Token, Type, Identifier
        ''' and credentials.
        ''' </summary>
        Public Function GetCurrentOperation(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateGetOperationResponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.GetCurrentOperation
            Return MyBase.Channel.GetCurrentOperation(Token, Type, Identifier, TokenCredentials)
        End Function
        
        Public Function GetCurrentOperationAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateGetOperationResponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.GetCurrentOperationAsync
            Return MyBase.Channel.GetCurrentOperationAsync(Token, Type, Identifier, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' Operation is passed through as a plain Integer; this proxy does no range checking, so
        ''' whatever the caller supplies reaches the service.
        ''' </summary>
        Public Function OperationComplete(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateOperationCompleteReponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.OperationComplete
            Return MyBase.Channel.OperationComplete(Token, Type, Identifier, Operation, TokenCredentials)
        End Function
        
        Public Function OperationCompleteAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateOperationCompleteReponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.OperationCompleteAsync
            Return MyBase.Channel.OperationCompleteAsync(Token, Type, Identifier, Operation, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' This takes the same parameter set as CheckForUpdate but returns a
        ''' wsUpdateVerificationReponse. The misspelled type name must be kept, because it is the
        ''' name the interface uses.
        ''' </summary>
        Public Function VerifyUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateVerificationReponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.VerifyUpdate
            Return MyBase.Channel.VerifyUpdate(Token, Type, Identifier, Version, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' Task-returning form of VerifyUpdate; exceptions surface when the Task is awaited.
        ''' </summary>
        Public Function VerifyUpdateAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As Global.LockdownUpdateService.SoftwareUpdateService.AccessTokenAnswerComponents) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateVerificationReponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.VerifyUpdateAsync
            Return MyBase.Channel.VerifyUpdateAsync(Token, Type, Identifier, Version, TokenCredentials)
        End Function
        
        ''' <summary>
        ''' Unlike the four operations above, this one sends no TokenCredentials, only Token, Type
        ''' and Identifier.
        ''' </summary>
        Public Function GetTabletSettings(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateTabletSettings Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.GetTabletSettings
            Return MyBase.Channel.GetTabletSettings(Token, Type, Identifier)
        End Function
        
        Public Function GetTabletSettingsAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateTabletSettings) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.GetTabletSettingsAsync
            Return MyBase.Channel.GetTabletSettingsAsync(Token, Type, Identifier)
        End Function
        
        ''' <summary>
        ''' Also sent without TokenCredentials. Success and Message in the returned
        ''' wsUpdateVersionResponse report the outcome.
        ''' </summary>
        Public Function UpdateCurrentVersion(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String) As Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateVersionResponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.UpdateCurrentVersion
            Return MyBase.Channel.UpdateCurrentVersion(Token, Type, Identifier, Version)
        End Function
        
        Public Function UpdateCurrentVersionAsync(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsUpdateVersionResponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.UpdateCurrentVersionAsync
            Return MyBase.Channel.UpdateCurrentVersionAsync(Token, Type, Identifier, Version)
        End Function
        
        ''' <summary>
        ''' A Sub, so the caller gets no result value back; a communication failure can still show
        ''' up as an exception from the channel.
        ''' </summary>
        Public Sub ProcessQueuedStatus(ByVal Token As String, ByVal Identifier As String) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.ProcessQueuedStatus
            MyBase.Channel.ProcessQueuedStatus(Token, Identifier)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task with no result; awaiting it only shows whether the call completed
        ''' or faulted.
        ''' </summary>
        Public Function ProcessQueuedStatusAsync(ByVal Token As String, ByVal Identifier As String) As System.Threading.Tasks.Task Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.ProcessQueuedStatusAsync
            Return MyBase.Channel.ProcessQueuedStatusAsync(Token, Identifier)
        End Function
        
        ''' <summary>
        ''' Takes a different set of keys from the other operations: OldGuid and ComputerName
        ''' instead of Type and Identifier, with no credentials object.
        ''' </summary>
        Public Function RefurbishKiosk(ByVal Token As String, ByVal OldGuid As String, ByVal ComputerName As String) As Global.LockdownUpdateService.SoftwareUpdateService.wsRefurbishResponse Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.RefurbishKiosk
            Return MyBase.Channel.RefurbishKiosk(Token, OldGuid, ComputerName)
        End Function
        
        ''' <summary>
        ''' Task-returning form of RefurbishKiosk, completing with the same wsRefurbishResponse.
        ''' </summary>
        Public Function RefurbishKioskAsync(ByVal Token As String, ByVal OldGuid As String, ByVal ComputerName As String) As System.Threading.Tasks.Task(Of Global.LockdownUpdateService.SoftwareUpdateService.wsRefurbishResponse) Implements Global.LockdownUpdateService.SoftwareUpdateService.ISoftwareUpdateService.RefurbishKioskAsync
            Return MyBase.Channel.RefurbishKioskAsync(Token, OldGuid, ComputerName)
        End Function
    End Class
End Namespace
