' Client-side contract types and a WCF client for a SOAP roster service. A caller fills a
' WSTigerProxyCredentials object and passes it with a token to
' TigerServiceProxySoapClient.GetInmateRoster, which wraps both in a GetInmateRosterRequest, sends
' it over the channel ClientBase built from the chosen endpoint, and unwraps the
' GetInmateRosterV3Response whose inmates list carries InmateV3 records. The data-contract classes
' share one pattern: a private backing field per member, setters that raise PropertyChanged only
' when the value changes, and an ExtensionData bag that keeps unknown XML elements across a round
' trip. Member names, namespaces and Order values fix the wire format and must match the service.
Namespace TigerServiceProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WSTigerProxyCredentials", [Namespace]:="http://deposits.example/TigerServiceProxy/")>  _
    Public Class WSTigerProxyCredentials
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of runtime binary serialization; the data
        ''' contract serializer still fills it through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FacilityCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property FacilityCode() As String
            Get
                Return Me.FacilityCodeField
            End Get
            Set
                ' Compares references, not string contents: assigning an equal but distinct string
                ' instance still counts as a change and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.FacilityCodeField, value) <> true) Then
                    Me.FacilityCodeField = value
                    Me.RaisePropertyChanged("FacilityCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set
                ' Same reference test as FacilityCode; assigning Nothing over Nothing raises no
                ' event.
                If (Object.ReferenceEquals(Me.UserIDField, value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places Password after the members without an Order, FacilityCode then UserID,
        ''' which the serializer writes first in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        ''' <summary>
        ''' Raised by every setter below only after the backing field has been updated, so a
        ''' listener reading the property sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter funnels through here with the member name as a string literal, so renaming
        ''' a property without changing its literal leaves listeners watching the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetInmateRosterV3Response", [Namespace]:="http://deposits.example/TigerServiceProxy/")>  _
    Public Class GetInmateRosterV3Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Boolean backing field, so before any value is read it holds False.
        ''' </summary>
        Private GetInmateRosterV3ResultField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private inmatesField As ArrayOfInmateV3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReturnStatusField As String
        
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
        ''' IsRequired means a reply lacking this element fails to deserialize instead of silently
        ''' leaving the flag False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property GetInmateRosterV3Result() As Boolean
            Get
                Return Me.GetInmateRosterV3ResultField
            End Get
            Set
                ' Value types compare with Equals, so assigning the same Boolean again raises no
                ' event.
                If (Me.GetInmateRosterV3ResultField.Equals(value) <> true) Then
                    Me.GetInmateRosterV3ResultField = value
                    Me.RaisePropertyChanged("GetInmateRosterV3Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case member name is the wire element name; renaming the property changes the
        ''' expected element unless the DataMember Name is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property inmates() As ArrayOfInmateV3
            Get
                Return Me.inmatesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.inmatesField, value) <> true) Then
                    Me.inmatesField = value
                    Me.RaisePropertyChanged("inmates")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 puts ReturnStatus after GetInmateRosterV3Result and inmates, which have no Order
        ''' and are written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ReturnStatus() As String
            Get
                Return Me.ReturnStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReturnStatusField, value) <> true) Then
                    Me.ReturnStatusField = value
                    Me.RaisePropertyChanged("ReturnStatus")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="InmateV3", [Namespace]:="http://tempuri.org/")>  _
    Public Class InmateV3
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InmateIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InmateSecondaryIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GenderField As String
        
        ''' <summary>
        ''' DOB, SpendingBalance and BillBalance are value types marked required, so each must
        ''' appear in every record; the string members are optional and may come back as Nothing.
        ''' </summary>
        Private DOBField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClassificationField As String
        
        Private SpendingBalanceField As Decimal
        
        Private BillBalanceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RestrictionsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZIPField As String
        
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
        ''' No Order, so InmateID and InmateSecondaryID are written first, alphabetically, before
        ''' the members numbered 2 through 15.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property InmateSecondaryID() As String
            Get
                Return Me.InmateSecondaryIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InmateSecondaryIDField, value) <> true) Then
                    Me.InmateSecondaryIDField = value
                    Me.RaisePropertyChanged("InmateSecondaryID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 2 through 15 fix the rest of the sequence: FirstName, MiddleName, LastName,
        ''' Gender, DOB, Location, Classification, the two balances, Restrictions and the address
        ''' parts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Gender() As String
            Get
                Return Me.GenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GenderField, value) <> true) Then
                    Me.GenderField = value
                    Me.RaisePropertyChanged("Gender")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired with the default EmitDefaultValue means even an unset date is written out,
        ''' and a record arriving without DOB fails to read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property DOB() As Date
            Get
                Return Me.DOBField
            End Get
            Set
                ' DateTime.Equals compares ticks only, so assigning the same instant with a
                ' different Kind raises no event.
                If (Me.DOBField.Equals(value) <> true) Then
                    Me.DOBField = value
                    Me.RaisePropertyChanged("DOB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Classification() As String
            Get
                Return Me.ClassificationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClassificationField, value) <> true) Then
                    Me.ClassificationField = value
                    Me.RaisePropertyChanged("Classification")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal.Equals ignores scale, so setting 10.50 while 10.5 is held counts as no change
        ''' and raises no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property SpendingBalance() As Decimal
            Get
                Return Me.SpendingBalanceField
            End Get
            Set
                If (Me.SpendingBalanceField.Equals(value) <> true) Then
                    Me.SpendingBalanceField = value
                    Me.RaisePropertyChanged("SpendingBalance")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same required, value-type handling as SpendingBalance, placed tenth in the wire order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property BillBalance() As Decimal
            Get
                Return Me.BillBalanceField
            End Get
            Set
                If (Me.BillBalanceField.Equals(value) <> true) Then
                    Me.BillBalanceField = value
                    Me.RaisePropertyChanged("BillBalance")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Restrictions and the address members are optional strings with the same reference-based
        ''' change test as the name fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Restrictions() As String
            Get
                Return Me.RestrictionsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RestrictionsField, value) <> true) Then
                    Me.RestrictionsField = value
                    Me.RaisePropertyChanged("Restrictions")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                    Me.StateField = value
                    Me.RaisePropertyChanged("State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property ZIP() As String
            Get
                Return Me.ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZIPField, value) <> true) Then
                    Me.ZIPField = value
                    Me.RaisePropertyChanged("ZIP")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same event helper as in the other contract classes; each class raises only its own
        ''' listeners.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInmateRosterRequest
        
        ''' <summary>
        ''' The element name and namespace must match what the service expects for this operation,
        ''' or the request is not recognized.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInmateRoster", [Namespace]:="http://deposits.example/TigerServiceProxy/", Order:=0)>  _
        Public Body As GetInmateRosterRequestBody
        
        ''' <summary>
        ''' The parameterless form leaves Body Nothing; the convenience GetInmateRoster overloads
        ''' fill it before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetInmateRosterRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInmateRosterResponse
        
        ''' <summary>
        ''' The convenience overload reads GetInmateRosterResult from this body and returns only
        ''' that.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInmateRosterResponse", [Namespace]:="http://deposits.example/TigerServiceProxy/", Order:=0)>  _
        Public Body As GetInmateRosterResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetInmateRosterResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class TigerServiceProxySoapClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.TigerServiceProxy.TigerServiceProxySoap)
        Implements libLockdown.TigerServiceProxy.TigerServiceProxySoap
        
        ''' <summary>
        ''' Relies on the application configuration holding an endpoint for the
        ''' TigerServiceProxySoap contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviour from the named configuration but sends to the given address
        ''' instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry: the binding and address given here fully define the
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInmateRoster(ByVal request As libLockdown.TigerServiceProxy.GetInmateRosterRequest) As libLockdown.TigerServiceProxy.GetInmateRosterResponse Implements libLockdown.TigerServiceProxy.TigerServiceProxySoap.GetInmateRoster
            ' Sends the already-built request through the ClientBase channel, which opens on the
            ' first call if it is not open yet.
            Return MyBase.Channel.GetInmateRoster(request)
        End Function
        
        ''' <summary>
        ''' Convenience form: builds the message contract from the token and credentials, sends it,
        ''' and unwraps the reply.
        ''' </summary>
        Public Function GetInmateRoster(ByVal Token As String, ByVal Credentials As libLockdown.TigerServiceProxy.WSTigerProxyCredentials) As libLockdown.TigerServiceProxy.GetInmateRosterV3Response
            Dim inValue As libLockdown.TigerServiceProxy.GetInmateRosterRequest = New libLockdown.TigerServiceProxy.GetInmateRosterRequest()
            inValue.Body = New libLockdown.TigerServiceProxy.GetInmateRosterRequestBody()
            inValue.Body.Token = Token
            inValue.Body.Credentials = Credentials
            ' Calls through the contract interface, which maps to the message-contract overload
            ' above that uses the channel.
            Dim retVal As libLockdown.TigerServiceProxy.GetInmateRosterResponse = CType(Me,libLockdown.TigerServiceProxy.TigerServiceProxySoap).GetInmateRoster(inValue)
            ' Returns only the V3 result with its flag, inmate list and status; the outer response
            ' and body are dropped.
            Return retVal.Body.GetInmateRosterResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInmateRosterAsync(ByVal request As libLockdown.TigerServiceProxy.GetInmateRosterRequest) As System.Threading.Tasks.Task(Of libLockdown.TigerServiceProxy.GetInmateRosterResponse) Implements libLockdown.TigerServiceProxy.TigerServiceProxySoap.GetInmateRosterAsync
            ' Returns the channel's task without awaiting it, so a fault surfaces when the caller
            ' awaits.
            Return MyBase.Channel.GetInmateRosterAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the synchronous overload but returns the task of the whole
        ''' response, so the awaiting caller must read Body.GetInmateRosterResult itself.
        ''' </summary>
        Public Function GetInmateRosterAsync(ByVal Token As String, ByVal Credentials As libLockdown.TigerServiceProxy.WSTigerProxyCredentials) As System.Threading.Tasks.Task(Of libLockdown.TigerServiceProxy.GetInmateRosterResponse)
            Dim inValue As libLockdown.TigerServiceProxy.GetInmateRosterRequest = New libLockdown.TigerServiceProxy.GetInmateRosterRequest()
            inValue.Body = New libLockdown.TigerServiceProxy.GetInmateRosterRequestBody()
            inValue.Body.Token = Token
            inValue.Body.Credentials = Credentials
            Return CType(Me,libLockdown.TigerServiceProxy.TigerServiceProxySoap).GetInmateRosterAsync(inValue)
        End Function
    End Class
End Namespace
