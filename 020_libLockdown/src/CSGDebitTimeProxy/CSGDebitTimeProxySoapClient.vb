' Wraps a SOAP service contract in a WCF client so callers can sync a resident record, read a
' balance, and purchase or refund time. Each operation has a synchronous and a task-returning
' form, and each of those comes in two shapes. The message shape hands a prebuilt request straight
' to the ClientBase channel. The parameter shape builds the request and its Body from loose
' arguments, then calls the message shape by casting Me to the service interface. The synchronous
' parameter shapes return only the result stored in the response Body, while the task-returning
' ones return the whole response. The only state is the channel that ClientBase owns, which is set
' up by whichever constructor was used.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ServiceModel


Namespace CSGDebitTimeProxy
    
    ''' <summary>
    ''' Inheriting ClientBase typed on the service interface makes Channel a typed proxy.
    ''' Implementing that same interface lets the parameter overloads reach the message overloads by
    ''' casting Me to it. DebuggerStepThrough makes the debugger step over these members rather than
    ''' into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CSGDebitTimeProxySoapClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap)
        Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap
        
        ''' <summary>
        ''' Takes the binding and address for this contract from the application configuration, so a
        ''' matching endpoint element must exist there before this client is built.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects one named endpoint element from configuration, and both the binding and the
        ''' address come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding from the named configuration entry but replaces its address with the
        ''' given string, so one configured binding can reach different servers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except the address is already an EndpointAddress, which can
        ''' also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Reads no configuration at all. Every transport setting comes from the binding passed in,
        ''' so it must be fully set up before construction.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message shape of the sync call: forwards the request unchanged to the channel. The
        ''' Advanced state hides it from default editor completion lists. Transport errors and SOAP
        ''' faults reach the caller as exceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGInmateSync(ByVal request As libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest) As libLockdown.CSGDebitTimeProxy.CSGInmateSyncResponse Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGInmateSync
            Return MyBase.Channel.CSGInmateSync(request)
        End Function
        
        ''' <summary>
        ''' Parameter shape: copies each argument into a fresh request Body, field by field and with
        ''' no checks. Null strings or a null record object are sent as they are, and the service's
        ''' handling of them decides the outcome.
        ''' </summary>
        Public Function CSGInmateSync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal inmate As libLockdown.CSGDebitTimeProxy.CSGInmate) As libLockdown.CSGDebitTimeProxy.CSGInmateSyncApiResponse
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest = New libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.inmate = inmate
            ' The cast dispatches to the message overload above, which sends through the channel
            ' and blocks until a response or fault arrives.
            Dim retVal As libLockdown.CSGDebitTimeProxy.CSGInmateSyncResponse = CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGInmateSync(inValue)
            ' Only the result object inside the Body reaches the caller; the outer response
            ' wrapper is discarded.
            Return retVal.Body.CSGInmateSyncResult
        End Function
        
        ''' <summary>
        ''' Returns the channel's task without awaiting it; the caller awaits it and reads the
        ''' response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGInmateSyncAsync(ByVal request As libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGInmateSyncResponse) Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGInmateSyncAsync
            Return MyBase.Channel.CSGInmateSyncAsync(request)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the synchronous parameter shape, but returns a task of the
        ''' whole response. After awaiting, the caller must read Body.CSGInmateSyncResult to get the
        ''' value the synchronous shape returns directly.
        ''' </summary>
        Public Function CSGInmateSyncAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal inmate As libLockdown.CSGDebitTimeProxy.CSGInmate) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGInmateSyncResponse)
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest = New libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGInmateSyncRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.inmate = inmate
            ' The cast routes to the task-returning message overload, so sending happens through
            ' the channel's task-based call.
            Return CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGInmateSyncAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message shape of the balance query, passed straight to the channel like the sync call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGInmateBalance(ByVal request As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest) As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceResponse Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGInmateBalance
            Return MyBase.Channel.CSGInmateBalance(request)
        End Function
        
        ''' <summary>
        ''' Follows the same pattern as the sync call, but the body carries a resident identifier
        ''' string in place of a full record. All five arguments are copied as given.
        ''' </summary>
        Public Function CSGInmateBalance(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String) As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceApiResponse
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest = New libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            ' A blocking call through the interface cast to the message overload.
            Dim retVal As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceResponse = CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGInmateBalance(inValue)
            ' Returns the balance result from the Body and drops the response wrapper.
            Return retVal.Body.CSGInmateBalanceResult
        End Function
        
        ''' <summary>
        ''' Task form of the balance message call; nothing is awaited here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGInmateBalanceAsync(ByVal request As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGInmateBalanceResponse) Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGInmateBalanceAsync
            Return MyBase.Channel.CSGInmateBalanceAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the task of the full balance response. Callers unwrap
        ''' Body.CSGInmateBalanceResult after awaiting.
        ''' </summary>
        Public Function CSGInmateBalanceAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGInmateBalanceResponse)
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest = New libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGInmateBalanceRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            Return CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGInmateBalanceAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message shape of the purchase call, forwarded unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGPurchaseDebitime(ByVal request As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest) As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeResponse Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGPurchaseDebitime
            Return MyBase.Channel.CSGPurchaseDebitime(request)
        End Function
        
        ''' <summary>
        ''' Eight arguments go into the body. Order number, amount and transaction date are added to
        ''' the four leading fields that every operation sends. Amount stays a Decimal the whole
        ''' way, so a value such as 12.50 is never routed through a binary floating type here.
        ''' </summary>
        Public Function CSGPurchaseDebitime(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal Amount As Decimal, ByVal TransactionDate As Date) As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest = New libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            inValue.Body.OrderNumber = OrderNumber
            inValue.Body.Amount = Amount
            inValue.Body.TransactionDate = TransactionDate
            ' A blocking call through the interface cast; a fault from the service surfaces here
            ' as an exception.
            Dim retVal As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeResponse = CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGPurchaseDebitime(inValue)
            ' Returns only the purchase result held in the Body.
            Return retVal.Body.CSGPurchaseDebitimeResult
        End Function
        
        ''' <summary>
        ''' Task form of the purchase message call, returning the channel's task directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGPurchaseDebitimeAsync(ByVal request As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeResponse) Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGPurchaseDebitimeAsync
            Return MyBase.Channel.CSGPurchaseDebitimeAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills the same eight body fields as the synchronous purchase, but returns the whole
        ''' response task. The result is found in Body.CSGPurchaseDebitimeResult.
        ''' </summary>
        Public Function CSGPurchaseDebitimeAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal Amount As Decimal, ByVal TransactionDate As Date) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeResponse)
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest = New libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGPurchaseDebitimeRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            inValue.Body.OrderNumber = OrderNumber
            inValue.Body.Amount = Amount
            inValue.Body.TransactionDate = TransactionDate
            Return CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGPurchaseDebitimeAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Message shape of the refund call, forwarded unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGRefundDebitime(ByVal request As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest) As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeResponse Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGRefundDebitime
            Return MyBase.Channel.CSGRefundDebitime(request)
        End Function
        
        ''' <summary>
        ''' The refund body has the same fields as the purchase body except Amount. Only the order
        ''' number and transaction date go with the four common fields, so no amount is sent from
        ''' here.
        ''' </summary>
        Public Function CSGRefundDebitime(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal TransactionDate As Date) As libLockdown.CSGDebitTimeProxy.CSGRefundDebittimeAPIResponse
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest = New libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            inValue.Body.OrderNumber = OrderNumber
            inValue.Body.TransactionDate = TransactionDate
            ' Blocks on the message overload through the interface cast.
            Dim retVal As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeResponse = CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGRefundDebitime(inValue)
            ' Returns only the refund result held in the Body.
            Return retVal.Body.CSGRefundDebitimeResult
        End Function
        
        ''' <summary>
        ''' Task form of the refund message call; the channel's task is returned unawaited.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CSGRefundDebitimeAsync(ByVal request As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeResponse) Implements libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap.CSGRefundDebitimeAsync
            Return MyBase.Channel.CSGRefundDebitimeAsync(request)
        End Function
        
        ''' <summary>
        ''' Fills the seven refund fields and returns a task of the whole response. Callers read
        ''' Body.CSGRefundDebitimeResult after awaiting.
        ''' </summary>
        Public Function CSGRefundDebitimeAsync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal Endpoint As String, ByVal CSGSiteID As String, ByVal ResidentID As String, ByVal OrderNumber As Integer, ByVal TransactionDate As Date) As System.Threading.Tasks.Task(Of libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeResponse)
            Dim inValue As libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest = New libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequest()
            inValue.Body = New libLockdown.CSGDebitTimeProxy.CSGRefundDebitimeRequestBody()
            inValue.Body.encryptedAnswer = encryptedAnswer
            inValue.Body.emailCode = emailCode
            inValue.Body.Endpoint = Endpoint
            inValue.Body.CSGSiteID = CSGSiteID
            inValue.Body.ResidentID = ResidentID
            inValue.Body.OrderNumber = OrderNumber
            inValue.Body.TransactionDate = TransactionDate
            Return CType(Me,libLockdown.CSGDebitTimeProxy.CSGDebitTimeProxySoap).CSGRefundDebitimeAsync(inValue)
        End Function
        
    End Class
    
End Namespace
