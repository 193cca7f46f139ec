' Client-side SOAP proxy that calls a remote web service to look up bond, detainee and cell-change
' records, to post a new bond and to clear a flag by reference number. Each remote operation comes
' in three forms. A blocking Invoke call, a Begin/End pair built on IAsyncResult, and an
' event-based Async call whose completion goes through a lazily created SendOrPostCallback field
' into an On...Completed handler that raises the matching public event. The Url and
' UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag. Default
' credentials are switched on automatically only for a localhost endpoint, and are switched off
' again when the address moves away, unless a caller has chosen them. IsLocalFileSystemWebService
' is the one test the constructor and the Url setter both use.
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System

Namespace WeltarexLANDAVELService
''' <summary>
''' The binding namespace declared here also prefixes every SOAP action string below and wraps every
''' request and response element. These three places have to change together.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://WeltarexCounty.org/")>  _
Public Class Service1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these SendOrPostCallback fields caches the completion delegate for one operation. It
    ''' stays Nothing until the first event-based call of that operation creates it, and is reused
    ''' for every later call.
    ''' </summary>
    Private AvailableBondsFullOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AvailableBondsByArmbandOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AvailableBondsByArrestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private HeldBondsByBondNoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private HeldBondsALLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DetaineeFullOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DetaineeByArmBandOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DetaineeByDinOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The AddBond delegate is cached like the others even though that operation also returns a
    ''' ByRef value; that value reaches handlers only inside the results array.
    ''' </summary>
    Private AddBondOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CellChangesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ClearDirtyFlagOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AvailableBondsbyIncarnoOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller or the constructor has fixed the credential choice. While False, the
    ''' Url setter may turn default credentials off when the endpoint leaves localhost. It is only
    ''' left False by the constructor's local-address branch.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' Assigned through the shadowing Url property, so that setter's localhost check runs
        ' against the previous base address before this value is stored.
        Me.Url = "http://203.0.113.10:8090/Service1.asmx"
        ' This is the same host-and-port test the Url setter uses, so default credentials are
        ' switched on automatically only for a local endpoint.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Goes through the shadowing UseDefaultCredentials setter, which also raises the
            ' explicit flag as a side effect.
            Me.UseDefaultCredentials = true
            ' Must come after the line above, because it undoes the flag that setter raised, which
            ' keeps this automatic choice reversible when Url later points elsewhere. Swapping the
            ' two lines would leave the flag True.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local endpoint the choice is frozen, so later Url changes never touch
            ' UseDefaultCredentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url to hook credential handling into address changes. Code holding this
    ''' object through a base-class reference bypasses the hook, because Shadows does not override.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the old address is local, credentials were only set
            ' automatically, and the new address is not local. Example: moving from localhost on
            ' port 8080 to any host on port 80 turns credentials off. Moving between two localhost
            ' ports of 1024 or above leaves them on.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Written on the base property so the explicit flag stays False; an automatic
                ' setting remains automatic.
                MyBase.UseDefaultCredentials = false
            End If
            ' Stored only after the check above, since that check needs the previous base address.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that any assignment, even one repeating the current value,
    ''' records that the caller made the choice.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Nothing after construction clears this flag, so from here on the Url setter stops
            ' adjusting credentials for this object.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event AvailableBondsFullCompleted As AvailableBondsFullCompletedEventHandler
    
    '''<remarks/>
    Public Event AvailableBondsByArmbandCompleted As AvailableBondsByArmbandCompletedEventHandler
    
    '''<remarks/>
    Public Event AvailableBondsByArrestCompleted As AvailableBondsByArrestCompletedEventHandler
    
    '''<remarks/>
    Public Event HeldBondsByBondNoCompleted As HeldBondsByBondNoCompletedEventHandler
    
    '''<remarks/>
    Public Event HeldBondsALLCompleted As HeldBondsALLCompletedEventHandler
    
    '''<remarks/>
    Public Event DetaineeFullCompleted As DetaineeFullCompletedEventHandler
    
    '''<remarks/>
    Public Event DetaineeByArmBandCompleted As DetaineeByArmBandCompletedEventHandler
    
    '''<remarks/>
    Public Event DetaineeByDinCompleted As DetaineeByDinCompletedEventHandler
    
    '''<remarks/>
    Public Event AddBondCompleted As AddBondCompletedEventHandler
    
    '''<remarks/>
    Public Event CellChangesCompleted As CellChangesCompletedEventHandler
    
    '''<remarks/>
    Public Event ClearDirtyFlagCompleted As ClearDirtyFlagCompletedEventHandler
    
    '''<remarks/>
    Public Event AvailableBondsbyIncarnoCompleted As AvailableBondsbyIncarnoCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/AvailableBondsFull", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AvailableBondsFull() As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondFullResult()
        ' Blocking call; the zero-length argument array means the request carries no parameters.
        ' Invoke serialises the request, waits for the reply and returns its values as an object
        ' array, throwing a SoapException if the service reports a fault.
        Dim results() As Object = Me.Invoke("AvailableBondsFull", New Object(-1) {})
        ' Index 0 holds the operation's return value. The cast has to name the same array type the
        ' method declares, or it fails at run time.
        Return CType(results(0),CommBondFullResult())
    End Function
    
    '''<remarks/>
    Public Function BeginAvailableBondsFull(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The callback runs when it finishes, and
        ' asyncState is handed back through the returned IAsyncResult.
        Return Me.BeginInvoke("AvailableBondsFull", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndAvailableBondsFull(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondFullResult()
        ' Must be given the IAsyncResult from BeginAvailableBondsFull. It waits if the call is
        ' still running and rethrows any failure from the request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CommBondFullResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsFullAsync()
        ' Forwards Nothing as user state, so the completion event from this overload carries no
        ' caller tag.
        Me.AvailableBondsFullAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsFullAsync(ByVal userState As Object)
        ' Creates the completion delegate on first use only, so repeated calls do not allocate a
        ' new one each time.
        If (Me.AvailableBondsFullOperationCompleted Is Nothing) Then
            Me.AvailableBondsFullOperationCompleted = AddressOf Me.OnAvailableBondsFullOperationCompleted
        End If
        ' Returns at once. When the request ends, the base class posts the stored callback with an
        ' InvokeCompletedEventArgs, normally on the synchronisation context captured at this call.
        Me.InvokeAsync("AvailableBondsFull", New Object(-1) {}, Me.AvailableBondsFullOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Bridges the base-class callback to the public event by rewrapping results, error,
    ''' cancellation and user state into this operation's own event args type.
    ''' </summary>
    Private Sub OnAvailableBondsFullOperationCompleted(ByVal arg As Object)
        ' Reads the event's hidden backing field. With no handler attached, the outcome, including
        ' any error, is dropped here.
        If (Not (Me.AvailableBondsFullCompletedEvent) Is Nothing) Then
            ' Errors surface only through invokeArgs.Error and cancellation only through
            ' Cancelled; nothing is thrown back to whoever called the Async method.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is the same object-array layout Invoke returns, so its item 0 is this
            ' operation's row array.
            RaiseEvent AvailableBondsFullCompleted(Me, New AvailableBondsFullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/AvailableBondsByArmband", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AvailableBondsByArmband(ByVal ArmBand As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByArmBandResult()
        ' The string passed to Invoke names the method of this class whose SoapDocumentMethod
        ' attribute describes the request. Renaming the method means changing the string too.
        ' ArmBand travels as the only wrapped parameter.
        Dim results() As Object = Me.Invoke("AvailableBondsByArmband", New Object() {ArmBand})
        ' The XmlArrayItem settings on the return type make each row an unqualified, non-nullable
        ' element when the response is read.
        Return CType(results(0),CommBondByArmBandResult())
    End Function
    
    '''<remarks/>
    Public Function BeginAvailableBondsByArmband(ByVal ArmBand As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' ArmBand is captured into the request array now, so reassigning the caller's variable
        ' afterwards does not alter the call in flight.
        Return Me.BeginInvoke("AvailableBondsByArmband", New Object() {ArmBand}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndAvailableBondsByArmband(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByArmBandResult()
        ' Each End method casts to its own operation's row type, so it has to be paired with the
        ' Begin call of the same operation.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CommBondByArmBandResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsByArmbandAsync(ByVal ArmBand As String)
        ' Shorthand without user state; use the two-argument overload when several armband lookups
        ' may be pending at once.
        Me.AvailableBondsByArmbandAsync(ArmBand, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsByArmbandAsync(ByVal ArmBand As String, ByVal userState As Object)
        If (Me.AvailableBondsByArmbandOperationCompleted Is Nothing) Then
            Me.AvailableBondsByArmbandOperationCompleted = AddressOf Me.OnAvailableBondsByArmbandOperationCompleted
        End If
        ' userState comes back unchanged in the event args and is the key CancelAsync uses to find
        ' this call.
        Me.InvokeAsync("AvailableBondsByArmband", New Object() {ArmBand}, Me.AvailableBondsByArmbandOperationCompleted, userState)
    End Sub
    
    Private Sub OnAvailableBondsByArmbandOperationCompleted(ByVal arg As Object)
        If (Not (Me.AvailableBondsByArmbandCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised whatever the outcome, so handlers should test Error and Cancelled before
            ' reading results.
            RaiseEvent AvailableBondsByArmbandCompleted(Me, New AvailableBondsByArmbandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/AvailableBondsByArrest", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AvailableBondsByArrest(ByVal Arrest As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByArrestResult()
        ' Same shape as the armband query but keyed by the Arrest string. An empty or Nothing
        ' value is still sent, since nothing here checks it.
        Dim results() As Object = Me.Invoke("AvailableBondsByArrest", New Object() {Arrest})
        Return CType(results(0),CommBondByArrestResult())
    End Function
    
    '''<remarks/>
    Public Function BeginAvailableBondsByArrest(ByVal Arrest As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The arrest key is fixed into the request array when the call begins.
        Return Me.BeginInvoke("AvailableBondsByArrest", New Object() {Arrest}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndAvailableBondsByArrest(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByArrestResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CommBondByArrestResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsByArrestAsync(ByVal Arrest As String)
        ' Shorthand supplying no user state, so handlers cannot tell concurrent arrest lookups
        ' apart by state.
        Me.AvailableBondsByArrestAsync(Arrest, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsByArrestAsync(ByVal Arrest As String, ByVal userState As Object)
        If (Me.AvailableBondsByArrestOperationCompleted Is Nothing) Then
            Me.AvailableBondsByArrestOperationCompleted = AddressOf Me.OnAvailableBondsByArrestOperationCompleted
        End If
        ' All calls of this operation share the one cached callback; only userState distinguishes
        ' them on completion.
        Me.InvokeAsync("AvailableBondsByArrest", New Object() {Arrest}, Me.AvailableBondsByArrestOperationCompleted, userState)
    End Sub
    
    Private Sub OnAvailableBondsByArrestOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the finished request's rows are discarded at this point.
        If (Not (Me.AvailableBondsByArrestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AvailableBondsByArrestCompleted(Me, New AvailableBondsByArrestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/HeldBondsByBondNo", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HeldBondsByBondNo(ByVal Bondno As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByBondNoResult()
        ' Bondno is passed as a string, so a value such as one with leading zeros reaches the
        ' service exactly as typed.
        Dim results() As Object = Me.Invoke("HeldBondsByBondNo", New Object() {Bondno})
        ' With no ByRef parameters, item 0 is the only value this response carries.
        Return CType(results(0),CommBondByBondNoResult())
    End Function
    
    '''<remarks/>
    Public Function BeginHeldBondsByBondNo(ByVal Bondno As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("HeldBondsByBondNo", New Object() {Bondno}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndHeldBondsByBondNo(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommBondByBondNoResult()
        ' EndInvoke returns the same array layout as Invoke, so the rows again sit at index 0.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CommBondByBondNoResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub HeldBondsByBondNoAsync(ByVal Bondno As String)
        ' Delegates to the overload below with Nothing as user state.
        Me.HeldBondsByBondNoAsync(Bondno, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub HeldBondsByBondNoAsync(ByVal Bondno As String, ByVal userState As Object)
        If (Me.HeldBondsByBondNoOperationCompleted Is Nothing) Then
            Me.HeldBondsByBondNoOperationCompleted = AddressOf Me.OnHeldBondsByBondNoOperationCompleted
        End If
        ' Each call of this overload sends one Bondno; looking up several bond numbers needs one
        ' call apiece.
        Me.InvokeAsync("HeldBondsByBondNo", New Object() {Bondno}, Me.HeldBondsByBondNoOperationCompleted, userState)
    End Sub
    
    Private Sub OnHeldBondsByBondNoOperationCompleted(ByVal arg As Object)
        If (Not (Me.HeldBondsByBondNoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers get the bond-number rows inside HeldBondsByBondNoCompletedEventArgs, built
            ' from the raw results array.
            RaiseEvent HeldBondsByBondNoCompleted(Me, New HeldBondsByBondNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/HeldBondsALL", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HeldBondsALL() As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommOutBondAllResult()
        ' Parameterless, like AvailableBondsFull. New Object(-1) {} is a zero-length array,
        ' because a VB array bound gives the last index, not the length.
        Dim results() As Object = Me.Invoke("HeldBondsALL", New Object(-1) {})
        ' The row type is CommOutBondAllResult, whose name differs from the operation's. The cast
        ' and the declared return type must both use it.
        Return CType(results(0),CommOutBondAllResult())
    End Function
    
    '''<remarks/>
    Public Function BeginHeldBondsALL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("HeldBondsALL", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndHeldBondsALL(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommOutBondAllResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Cast target matches the blocking call, so both paths yield the same row type.
        Return CType(results(0),CommOutBondAllResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub HeldBondsALLAsync()
        ' No user state is attached to calls made through this overload.
        Me.HeldBondsALLAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub HeldBondsALLAsync(ByVal userState As Object)
        If (Me.HeldBondsALLOperationCompleted Is Nothing) Then
            Me.HeldBondsALLOperationCompleted = AddressOf Me.OnHeldBondsALLOperationCompleted
        End If
        ' The request body carries no parameters, so every call asks the service for the same full
        ' set.
        Me.InvokeAsync("HeldBondsALL", New Object(-1) {}, Me.HeldBondsALLOperationCompleted, userState)
    End Sub
    
    Private Sub OnHeldBondsALLOperationCompleted(ByVal arg As Object)
        If (Not (Me.HeldBondsALLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The same raw results reach the handler that the blocking HeldBondsALL would have
            ' returned.
            RaiseEvent HeldBondsALLCompleted(Me, New HeldBondsALLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/DetaineeFull", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DetaineeFull() As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellFullResult()
        ' Fetches every detainee row in one response; the blocking call holds the calling thread
        ' until the whole reply has been read.
        Dim results() As Object = Me.Invoke("DetaineeFull", New Object(-1) {})
        Return CType(results(0),CommIncellFullResult())
    End Function
    
    '''<remarks/>
    Public Function BeginDetaineeFull(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking alternative for the same full list, finished through EndDetaineeFull.
        Return Me.BeginInvoke("DetaineeFull", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDetaineeFull(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellFullResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Item 0 cast to CommIncellFullResult, the row type for this full list.
        Return CType(results(0),CommIncellFullResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub DetaineeFullAsync()
        ' Forwards with Nothing as user state.
        Me.DetaineeFullAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DetaineeFullAsync(ByVal userState As Object)
        If (Me.DetaineeFullOperationCompleted Is Nothing) Then
            Me.DetaineeFullOperationCompleted = AddressOf Me.OnDetaineeFullOperationCompleted
        End If
        ' Same empty argument array as the blocking call.
        Me.InvokeAsync("DetaineeFull", New Object(-1) {}, Me.DetaineeFullOperationCompleted, userState)
    End Sub
    
    Private Sub OnDetaineeFullOperationCompleted(ByVal arg As Object)
        If (Not (Me.DetaineeFullCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState pass through untouched beside the results.
            RaiseEvent DetaineeFullCompleted(Me, New DetaineeFullCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/DetaineeByArmBand", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DetaineeByArmBand(ByVal ArmBand As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellByArmBandResult()
        ' Takes the same kind of ArmBand string as AvailableBondsByArmband but calls a different
        ' operation and yields CommIncellByArmBandResult rows instead of bond rows.
        Dim results() As Object = Me.Invoke("DetaineeByArmBand", New Object() {ArmBand})
        Return CType(results(0),CommIncellByArmBandResult())
    End Function
    
    '''<remarks/>
    Public Function BeginDetaineeByArmBand(ByVal ArmBand As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Request array holds only ArmBand.
        Return Me.BeginInvoke("DetaineeByArmBand", New Object() {ArmBand}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDetaineeByArmBand(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellByArmBandResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rows are CommIncellByArmBandResult, not the bond type returned for the same key
        ' elsewhere.
        Return CType(results(0),CommIncellByArmBandResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub DetaineeByArmBandAsync(ByVal ArmBand As String)
        Me.DetaineeByArmBandAsync(ArmBand, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DetaineeByArmBandAsync(ByVal ArmBand As String, ByVal userState As Object)
        If (Me.DetaineeByArmBandOperationCompleted Is Nothing) Then
            Me.DetaineeByArmBandOperationCompleted = AddressOf Me.OnDetaineeByArmBandOperationCompleted
        End If
        ' Completion is routed through OnDetaineeByArmBandOperationCompleted, which the field
        ' above points to after the first call.
        Me.InvokeAsync("DetaineeByArmBand", New Object() {ArmBand}, Me.DetaineeByArmBandOperationCompleted, userState)
    End Sub
    
    Private Sub OnDetaineeByArmBandOperationCompleted(ByVal arg As Object)
        If (Not (Me.DetaineeByArmBandCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Event args wrap the raw results; handlers should check Error first.
            RaiseEvent DetaineeByArmBandCompleted(Me, New DetaineeByArmBandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/DetaineeByDin", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DetaineeByDin(ByVal Din As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellByDinResult()
        ' Din is forwarded as text with no checking on this side.
        Dim results() As Object = Me.Invoke("DetaineeByDin", New Object() {Din})
        Return CType(results(0),CommIncellByDinResult())
    End Function
    
    '''<remarks/>
    Public Function BeginDetaineeByDin(ByVal Din As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Din is captured now; the reply is collected through EndDetaineeByDin.
        Return Me.BeginInvoke("DetaineeByDin", New Object() {Din}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDetaineeByDin(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommIncellByDinResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Index 0 cast to CommIncellByDinResult.
        Return CType(results(0),CommIncellByDinResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub DetaineeByDinAsync(ByVal Din As String)
        ' Passes Nothing as user state.
        Me.DetaineeByDinAsync(Din, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DetaineeByDinAsync(ByVal Din As String, ByVal userState As Object)
        If (Me.DetaineeByDinOperationCompleted Is Nothing) Then
            Me.DetaineeByDinOperationCompleted = AddressOf Me.OnDetaineeByDinOperationCompleted
        End If
        ' The one Din value is the whole request body.
        Me.InvokeAsync("DetaineeByDin", New Object() {Din}, Me.DetaineeByDinOperationCompleted, userState)
    End Sub
    
    Private Sub OnDetaineeByDinOperationCompleted(ByVal arg As Object)
        If (Not (Me.DetaineeByDinCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised only when a handler is attached, as the test above shows.
            RaiseEvent DetaineeByDinCompleted(Me, New DetaineeByDinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/AddBond", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddBond(ByVal inRectno As String, ByVal inDefid As String, ByVal inCaseno As String, ByVal inCourt As String, ByVal inCharge As String, ByVal inBondamt As Decimal, ByVal inBondcash As Decimal, ByVal inBondoblig As Decimal, ByVal inPostedby As String, ByVal inPostAddr As String, ByVal inPostCity As String, ByVal inType As String, ByVal inSurcharge As Decimal, ByRef outBondno As String) As String
        ' The array order here is the order of the service's parameters: inRectno through
        ' inSurcharge, then outBondno, 14 values in all. The Decimal amounts are boxed into the
        ' array. outBondno is sent in the request as well, because a ByRef parameter travels both
        ' ways.
        Dim results() As Object = Me.Invoke("AddBond", New Object() {inRectno, inDefid, inCaseno, inCourt, inCharge, inBondamt, inBondcash, inBondoblig, inPostedby, inPostAddr, inPostCity, inType, inSurcharge, outBondno})
        ' Item 1 holds the returned bond number, written back into the caller's variable. Item 0
        ' is the String return value.
        outBondno = CType(results(1),String)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginAddBond(ByVal inRectno As String, ByVal inDefid As String, ByVal inCaseno As String, ByVal inCourt As String, ByVal inCharge As String, ByVal inBondamt As Decimal, ByVal inBondcash As Decimal, ByVal inBondoblig As Decimal, ByVal inPostedby As String, ByVal inPostAddr As String, ByVal inPostCity As String, ByVal inType As String, ByVal inSurcharge As Decimal, ByVal outBondno As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Here outBondno is ByVal. Its value only goes out with the request, and the returned
        ' number has to be collected through EndAddBond.
        Return Me.BeginInvoke("AddBond", New Object() {inRectno, inDefid, inCaseno, inCourt, inCharge, inBondamt, inBondcash, inBondoblig, inPostedby, inPostAddr, inPostCity, inType, inSurcharge, outBondno}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndAddBond(ByVal asyncResult As System.IAsyncResult, ByRef outBondno As String) As String
        ' Unpacks the same two slots as AddBond: index 1 into outBondno and index 0 as the return
        ' value.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        outBondno = CType(results(1),String)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddBondAsync(ByVal inRectno As String, ByVal inDefid As String, ByVal inCaseno As String, ByVal inCourt As String, ByVal inCharge As String, ByVal inBondamt As Decimal, ByVal inBondcash As Decimal, ByVal inBondoblig As Decimal, ByVal inPostedby As String, ByVal inPostAddr As String, ByVal inPostCity As String, ByVal inType As String, ByVal inSurcharge As Decimal, ByVal outBondno As String)
        ' On this path outBondno is an input only, and the returned bond number is available to
        ' AddBondCompleted handlers, not in this variable.
        Me.AddBondAsync(inRectno, inDefid, inCaseno, inCourt, inCharge, inBondamt, inBondcash, inBondoblig, inPostedby, inPostAddr, inPostCity, inType, inSurcharge, outBondno, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddBondAsync(ByVal inRectno As String, ByVal inDefid As String, ByVal inCaseno As String, ByVal inCourt As String, ByVal inCharge As String, ByVal inBondamt As Decimal, ByVal inBondcash As Decimal, ByVal inBondoblig As Decimal, ByVal inPostedby As String, ByVal inPostAddr As String, ByVal inPostCity As String, ByVal inType As String, ByVal inSurcharge As Decimal, ByVal outBondno As String, ByVal userState As Object)
        If (Me.AddBondOperationCompleted Is Nothing) Then
            Me.AddBondOperationCompleted = AddressOf Me.OnAddBondOperationCompleted
        End If
        ' Sends the identical 14-value array as the blocking call, so all three variants keep the
        ' same parameter order; adding a parameter means changing all of them.
        Me.InvokeAsync("AddBond", New Object() {inRectno, inDefid, inCaseno, inCourt, inCharge, inBondamt, inBondcash, inBondoblig, inPostedby, inPostAddr, inPostCity, inType, inSurcharge, outBondno}, Me.AddBondOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddBondOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddBondCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' invokeArgs.Results carries both the return string and the bond number, and both are
            ' handed on to AddBondCompletedEventArgs.
            RaiseEvent AddBondCompleted(Me, New AddBondCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/CellChanges", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CellChanges() As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommCellChangesResult()
        ' Parameterless request returning CommCellChangesResult rows; with no input, which rows
        ' come back depends entirely on the service.
        Dim results() As Object = Me.Invoke("CellChanges", New Object(-1) {})
        Return CType(results(0),CommCellChangesResult())
    End Function
    
    '''<remarks/>
    Public Function BeginCellChanges(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same request begun without blocking.
        Return Me.BeginInvoke("CellChanges", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCellChanges(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommCellChangesResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rows read from index 0, as in the blocking call.
        Return CType(results(0),CommCellChangesResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub CellChangesAsync()
        ' Forwards with no user state.
        Me.CellChangesAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CellChangesAsync(ByVal userState As Object)
        If (Me.CellChangesOperationCompleted Is Nothing) Then
            Me.CellChangesOperationCompleted = AddressOf Me.OnCellChangesOperationCompleted
        End If
        ' No arguments accompany the request.
        Me.InvokeAsync("CellChanges", New Object(-1) {}, Me.CellChangesOperationCompleted, userState)
    End Sub
    
    Private Sub OnCellChangesOperationCompleted(ByVal arg As Object)
        If (Not (Me.CellChangesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the raw results through to CellChangesCompletedEventArgs.
            RaiseEvent CellChangesCompleted(Me, New CellChangesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/ClearDirtyFlag", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClearDirtyFlag(ByVal Refno As Integer) As String
        ' Refno is an Integer boxed into the argument array. The reply is a plain String, not an
        ' array, so no XmlArrayItem settings apply.
        Dim results() As Object = Me.Invoke("ClearDirtyFlag", New Object() {Refno})
        ' CType of Nothing to String yields Nothing instead of failing, so callers may receive
        ' Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginClearDirtyFlag(ByVal Refno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Refno fixed into the request when the call begins.
        Return Me.BeginInvoke("ClearDirtyFlag", New Object() {Refno}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndClearDirtyFlag(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same String cast as the blocking call.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ClearDirtyFlagAsync(ByVal Refno As Integer)
        ' Forwards with Nothing as user state.
        Me.ClearDirtyFlagAsync(Refno, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ClearDirtyFlagAsync(ByVal Refno As Integer, ByVal userState As Object)
        If (Me.ClearDirtyFlagOperationCompleted Is Nothing) Then
            Me.ClearDirtyFlagOperationCompleted = AddressOf Me.OnClearDirtyFlagOperationCompleted
        End If
        ' One Refno per call.
        Me.InvokeAsync("ClearDirtyFlag", New Object() {Refno}, Me.ClearDirtyFlagOperationCompleted, userState)
    End Sub
    
    Private Sub OnClearDirtyFlagOperationCompleted(ByVal arg As Object)
        If (Not (Me.ClearDirtyFlagCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler receives the String reply inside the results array.
            RaiseEvent ClearDirtyFlagCompleted(Me, New ClearDirtyFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://WeltarexCounty.org/AvailableBondsbyIncarno", RequestNamespace:="http://WeltarexCounty.org/", ResponseNamespace:="http://WeltarexCounty.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AvailableBondsbyIncarno(ByVal Incarno As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommAvailableBondResult()
        ' The lower-case "by" appears in the method name, the Invoke string and the SOAP action
        ' alike. Renaming any one of them alone breaks the method lookup or the request.
        Dim results() As Object = Me.Invoke("AvailableBondsbyIncarno", New Object() {Incarno})
        ' Rows come back as CommAvailableBondResult, a different type from the other
        ' available-bond queries.
        Return CType(results(0),CommAvailableBondResult())
    End Function
    
    '''<remarks/>
    Public Function BeginAvailableBondsbyIncarno(ByVal Incarno As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Incarno is captured into the request array at this point.
        Return Me.BeginInvoke("AvailableBondsbyIncarno", New Object() {Incarno}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndAvailableBondsbyIncarno(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> CommAvailableBondResult()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Index 0 cast to CommAvailableBondResult.
        Return CType(results(0),CommAvailableBondResult())
    End Function
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsbyIncarnoAsync(ByVal Incarno As String)
        ' Forwards with Nothing as user state.
        Me.AvailableBondsbyIncarnoAsync(Incarno, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AvailableBondsbyIncarnoAsync(ByVal Incarno As String, ByVal userState As Object)
        If (Me.AvailableBondsbyIncarnoOperationCompleted Is Nothing) Then
            Me.AvailableBondsbyIncarnoOperationCompleted = AddressOf Me.OnAvailableBondsbyIncarnoOperationCompleted
        End If
        ' Sends only the Incarno value.
        Me.InvokeAsync("AvailableBondsbyIncarno", New Object() {Incarno}, Me.AvailableBondsbyIncarnoOperationCompleted, userState)
    End Sub
    
    Private Sub OnAvailableBondsbyIncarnoOperationCompleted(ByVal arg As Object)
        If (Not (Me.AvailableBondsbyIncarnoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised for success, failure and cancellation alike.
            RaiseEvent AvailableBondsbyIncarnoCompleted(Me, New AvailableBondsbyIncarnoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base implementation, which matches the pending event-based call by the
        ' userState it was started with. Blocking and Begin/End calls are not affected.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an address counts as local, meaning a host named localhost on a port of 1024
    ''' or above.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Returns False before parsing when url is Nothing or the String.Empty instance, so such a
        ' value never reaches the Uri constructor.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws UriFormatException for a relative or malformed address, and
        ' that exception propagates out of the Url setter or the constructor.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
End Namespace
