' Builds the client object for each outside service the program calls, and hands back a shared
' test double instead whenever UnitTesting is set. Most services come as a pair of Get methods.
' The one without arguments reads the endpoint, access token and site code from
' GlobalSettings.UserOptions and passes them to the one that takes them. That method sets up a
' SOAP proxy with its Url, a WCF client over a binding built in code, or a raw WebClient post, and
' usually wraps the result with the token and site code. The only shared state is the UnitTesting
' flag, the public mock fields and the cached DebitTimeMocks list, so tests must set the flag and
' any mock fields before the first call that reads them.
Imports libLockdown.LanvaVio
Imports libLockdown.RALSAVIADebitTimeService
Imports libLockdown.TelmatePhoneInterfaceWS
Imports libLockdown.CTIDebitTimeService
Imports libLockdown.DRABEVOServiceProxy
Imports libLockdown.AlvoZaKioskService
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports libLockdown.InfinityDebitTime
Imports libLockdown.GTLICMPinService
Imports libLockdown.RelianceDebitTimeService
Imports libLockdown.CalbemexProxy
Imports libLockdown.LatticeDebitTimeProxy
Imports libLockdown.LegacyInmateProxy
Imports libLockdown.ZenriVio
Imports libLockdown.GTLVACI
Imports libLockdown.CollectCommissaryWS
Imports libLockdown.RenmerenDebitTimeProxy
Imports libLockdown.TelteDorProxy
Imports libLockdown.QuaviLiaProxy
Imports libLockdown.BRISANEXCanteenProxy
Imports libLockdown.AlvoZaKioskSVC
Imports libLockdown.TelmateCommissaryPodService
Imports libLockdown.ComAppDebitTimeProxy
Imports libLockdown.TALSALIADebitTimeProxy
Imports libLockdown.HomeWAVDebitTimeProxy
Imports libLockdown.CSGDebitTimeProxy
Imports libLockdown.SyvedexDebitTimeProxy
Imports libLockdown.TokenizedDebitCardsService
Imports libLockdown.EdovoDebitTimeProxy
Imports System.Text
Imports System.Net
Imports System.Xml
Imports libLockdown.OMSAccountingService
Imports libLockdown.OMSBookingService
Imports libLockdown.BratevioBiDirectional
Imports libLockdown.ServiceReference1
Imports libLockdown.CCAPProxy

''' <summary>
''' The class has no instance members: every field and method is Shared, so every caller on every
''' thread sees the same UnitTesting flag and the same mock objects.
''' </summary>
Public Class ServiceWrappers

  ''' <summary>
  ''' Set this before the first Get call. While it is True no Get method opens a network connection,
  ''' except GetBratevioBiDirectionalService and GetGenericProxyWrapper, which return a fresh mock
  ''' each time.
  ''' </summary>
  Public Shared UnitTesting As Boolean = False
  ''' <summary>
  ''' Each mock field holds one instance, made when the class is first used. The matching Get method
  ''' returns that same object while UnitTesting is True, so state a test puts on it carries over to
  ''' every later caller until the field is replaced. FacilityAchServiceMock is the exception:
  ''' GetFacilityAchService never returns it and makes a new mock on each call instead.
  ''' </summary>
  Public Shared KioskServiceMock As New KioskServiceMock
  Public Shared LanvaVioMock As New LanvaVioMock
  Public Shared RALSAVIAMock As New RALSAVIADebitTimeMock
  Public Shared TelmateServiceMock As New TelmatePhoneServiceMock
  Public Shared CTIPhoneServiceMock As New CTIPhoneServiceMock
  Public Shared DRABEVOPinServiceMock As New DRABEVOPinServiceMock
  Public Shared DRABEVOSymeriaServiceMock As New DRABEVOSymeriaServiceMock
  Public Shared FacilityAchServiceMock As New FacilityAchServiceMock
  Public Shared InfinityMock As New InfinityPhoneServiceMock
  Public Shared GTLICMPinServiceMock As New GTLICMPinServiceMock
  Public Shared RelianceDebitTimeMock As New RelianceDebitTimeMock
  Public Shared CalbemexServiceDebitTimeMock As New CalbemexServiceMock
  Public Shared LatticeDebitTimeMock As New LatticeDebitTimeMock
  Public Shared LegacyInmateServiceMock As New LegacyInmateServiceMock
  Public Shared ZenriVioMock As New ZenriVioMock
  Public Shared CollectCommissaryServiceMock As New CollectCommissaryServiceMock
  Public Shared BRISANEXCanteenMock As New BRISANEXCanteenMock
  Public Shared CCAPProxyMock As New CCAPProxyMock
  Public Shared ODISMock As New ODISServiceMock
  Public Shared TigerServiceMock As New TigerServiceMock
  Public Shared SpillmanServiceMock As New SpillmanServiceMock
  Public Shared RenmerenDebitTimeMock As New RenmerenDebitTimeMock
  Public Shared TelteDorMock As New TelteDorServiceMock
  Public Shared TurnkeyServiceMock As New QuaviLiaServiceMock
  Public Shared AlvoZaKioskSVCMock As New AlvoZaKioskSVCMock
  Public Shared TelmateCommissaryPodServiceMock As New TelmateCommissaryPodServiceMock
  Public Shared ComAppServiceMock As New ComAppDebitServiceMock
  Public Shared TALSALIAServiceMock As New TALSALIADebitServiceMock
  Public Shared LockdownTransferMock As New LockdownTransferMock
  Public Shared HomeWAVServiceMock As New HomeWAVPhoneServiceMock
  Public Shared CSGServiceMock As New CSGDebitServiceMock
  Public Shared SyvedexServiceMock As New SyvedexDebitServiceMock
  Public Shared DebitCardsTokenizedMock As New DebitCardsTokenizedMock
  Public Shared EdovoServiceMock As New EdovoDebitTimeMock
  Public Shared OMSAccountingMock As New OMSAccountingMock
  Public Shared OMSBookingMock As New OMSBookingMock

  ''' <summary>
  ''' Returns the debit-time mocks as a typed array. The list behind it is filled once and kept, so
  ''' it holds the mock objects that were in the fields at the first read. If a new object is
  ''' assigned to one of those fields later, this list still holds the old one. Each read still
  ''' returns a fresh array over the same objects.
  ''' </summary>
  Public Shared ReadOnly Property DebitTimeMocks() As IDebitTimeMock()
    Get
      If _DebitTimeMocks Is Nothing Then
        _DebitTimeMocks = New ArrayList
        _DebitTimeMocks.Add(KioskServiceMock)
        _DebitTimeMocks.Add(LanvaVioMock)
        _DebitTimeMocks.Add(RALSAVIAMock)
        _DebitTimeMocks.Add(TelmateServiceMock)
        _DebitTimeMocks.Add(CTIPhoneServiceMock)
        _DebitTimeMocks.Add(DRABEVOPinServiceMock)
        _DebitTimeMocks.Add(DRABEVOSymeriaServiceMock)
        _DebitTimeMocks.Add(InfinityMock)
        _DebitTimeMocks.Add(GTLICMPinServiceMock)
        _DebitTimeMocks.Add(RelianceDebitTimeMock)
        _DebitTimeMocks.Add(CalbemexServiceDebitTimeMock)
        _DebitTimeMocks.Add(LatticeDebitTimeMock)
        _DebitTimeMocks.Add(LegacyInmateServiceMock)
        _DebitTimeMocks.Add(ZenriVioMock)
        _DebitTimeMocks.Add(RenmerenDebitTimeMock)
        _DebitTimeMocks.Add(TurnkeyServiceMock)
        _DebitTimeMocks.Add(ComAppServiceMock)
        _DebitTimeMocks.Add(TALSALIAServiceMock)
        _DebitTimeMocks.Add(EdovoServiceMock)
        _DebitTimeMocks.Add(CSGServiceMock)
      End If
      ' ArrayList.ToArray(Type) throws InvalidCastException if any element does not implement
      ' IDebitTimeMock, so every mock added above must implement it.
      Return CType(_DebitTimeMocks.ToArray(GetType(IDebitTimeMock)), IDebitTimeMock())
    End Get
  End Property
  ''' <summary>
  ''' Stays Nothing until DebitTimeMocks is first read, and nothing in this class resets it.
  ''' </summary>
  Private Shared _DebitTimeMocks As ArrayList

  ''' <summary>
  ''' Unlike DebitTimeMocks, this builds a new list on every call, so it always reads the current
  ''' mock fields. Its set also differs. It adds CollectCommissaryServiceMock, BRISANEXCanteenMock,
  ''' CCAPProxyMock, AlvoZaKioskSVCMock, TelmateCommissaryPodServiceMock and LockdownTransferMock,
  ''' and it leaves out CSGServiceMock. The result is 25 entries, against the 20 in DebitTimeMocks.
  ''' </summary>
  Public Shared Function GetServiceMocks() As IDebitTimeMock()
    Dim MyMocks As New ArrayList
    MyMocks.Add(KioskServiceMock)
    MyMocks.Add(LanvaVioMock)
    MyMocks.Add(RALSAVIAMock)
    MyMocks.Add(TelmateServiceMock)
    MyMocks.Add(CTIPhoneServiceMock)
    MyMocks.Add(DRABEVOPinServiceMock)
    MyMocks.Add(DRABEVOSymeriaServiceMock)
    MyMocks.Add(GTLICMPinServiceMock)
    MyMocks.Add(InfinityMock)
    MyMocks.Add(RelianceDebitTimeMock)
    MyMocks.Add(CalbemexServiceDebitTimeMock)
    MyMocks.Add(LatticeDebitTimeMock)
    MyMocks.Add(LegacyInmateServiceMock)
    MyMocks.Add(ZenriVioMock)
    MyMocks.Add(CollectCommissaryServiceMock)
    MyMocks.Add(BRISANEXCanteenMock)
    MyMocks.Add(CCAPProxyMock)
    MyMocks.Add(RenmerenDebitTimeMock)
    MyMocks.Add(TurnkeyServiceMock)
    MyMocks.Add(AlvoZaKioskSVCMock)
    MyMocks.Add(TelmateCommissaryPodServiceMock)
    MyMocks.Add(ComAppServiceMock)
    MyMocks.Add(TALSALIAServiceMock)
    MyMocks.Add(LockdownTransferMock)
    MyMocks.Add(EdovoServiceMock)
    ' The same cast rule applies as in DebitTimeMocks: each entry must implement IDebitTimeMock,
    ' or ToArray throws.
    Return CType(MyMocks.ToArray(GetType(IDebitTimeMock)), IDebitTimeMock())
  End Function

  ''' <summary>
  ''' Reads the endpoint from settings. The next overload then reads the access token, so two
  ''' settings lookups happen before any client is built.
  ''' </summary>
  Public Shared Function GetLockdownTransfer() As ILockdownTransferSvc
    Return GetLockdownTransfer(GlobalSettings.UserOptions.LockdownTransferEndpoint(""))
  End Function

  Public Shared Function GetLockdownTransfer(ByVal Endpoint As String) As ILockdownTransferSvc
    Return GetLockdownTransfer(Endpoint, GlobalSettings.UserOptions.LockdownTransferAccessToken(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns the shared LockdownTransferMock and ignores Endpoint and Token.
  ''' Otherwise SetBinding configures a WSHttpBinding, the client is built and opened at once, and
  ''' the opened client is wrapped together with the token. Callers use the wrapper, and nothing in
  ''' this class closes the client.
  ''' </summary>
  Public Shared Function GetLockdownTransfer(ByVal Endpoint As String, ByVal Token As String) As ILockdownTransferSvc
    If UnitTesting Then
      Return LockdownTransferMock
    Else
      Dim WSHttpBinding As New WSHttpBinding
      ' Building the address throws UriFormatException if Endpoint is not an absolute URI. Because
      ' SetBinding selects transport security, the URI must also use https.
      Dim EndpointAddress As New EndpointAddress(Endpoint)
      SetBinding(WSHttpBinding)
      Dim Client As New LockdownTransfer.LockdownTransferClient(WSHttpBinding, EndpointAddress)
      ' Open goes through OpenKeepingTransaction rather than being called directly, so the
      ' thread's ambient transaction is the same after this line as before it.
      OpenKeepingTransaction(Client)
      Return New LockdownTransferWrapper(Client, Token)
    End If
  End Function

  ''' <summary>
  ''' Works like the two-argument overload, except that the wrapper also receives EmailCode. No
  ''' overload reads these values from settings, so callers must pass all three.
  ''' </summary>
  Public Shared Function GetLockdownTransfer(ByVal Endpoint As String, ByVal Token As String, ByVal EmailCode As String) As ILockdownTransferSvc
    If UnitTesting Then
      Return LockdownTransferMock
    Else
      Dim WSHttpBinding As New WSHttpBinding
      Dim EndpointAddress As New EndpointAddress(Endpoint)
      SetBinding(WSHttpBinding)
      Dim Client As New LockdownTransfer.LockdownTransferClient(WSHttpBinding, EndpointAddress)
      OpenKeepingTransaction(Client)
      Return New LockdownTransferWrapper(Client, Token, EmailCode)
    End If
  End Function

  ''' <summary>
  ''' Opens the client with the thread's ambient transaction kept: Mono's WCF opens a transaction
  ''' scope with a WSHttpBinding client's channel factory and never ends it, and a database
  ''' connection opened later on the thread (the program's after a card call, a service's timer
  ''' thread) would join that transaction, which nothing commits.
  ''' </summary>
  Private Shared Sub OpenKeepingTransaction(ByVal Client As ICommunicationObject)
    ' Saved before Open so it can be put back afterwards. If Open throws, the exception leaves
    ' this method before the restore runs.
    Dim Ambient As System.Transactions.Transaction = System.Transactions.Transaction.Current
    Client.Open()
    ' Assigning the saved value back also covers the case with no ambient transaction: Ambient is
    ' then Nothing, and the assignment clears whatever Open left current.
    System.Transactions.Transaction.Current = Ambient
  End Sub

  ''' <summary>
  ''' Applies the common setup for the WSHttpBinding clients of GetLockdownTransfer and
  ''' GetDebitCardsTokenized. Transport security means the endpoint must use https, and Mtom
  ''' encoding means the service must expect MTOM messages as well.
  ''' </summary>
  Private Shared Sub SetBinding(ByRef Binding As WSHttpBinding)
    Binding.Security.Mode = System.ServiceModel.SecurityMode.Transport
    Binding.MessageEncoding = WSMessageEncoding.Mtom
    ' New TimeSpan(0, 10, 0) means 0 hours, 10 minutes and 0 seconds. Sends and receives may
    ' therefore take up to 10 minutes, while opening and closing are limited to 1 minute each.
    Binding.SendTimeout = New TimeSpan(0, 10, 0)
    Binding.ReceiveTimeout = New TimeSpan(0, 10, 0)
    Binding.OpenTimeout = New TimeSpan(0, 1, 0)
    Binding.CloseTimeout = New TimeSpan(0, 1, 0)
    ' WCF refuses replies over 4194300 bytes, which is four bytes under 4 MiB (4 × 1048576 =
    ' 4194304). MaxBufferPoolSize is given the same figure.
    Binding.MaxReceivedMessageSize = 4194300
    Binding.MaxBufferPoolSize = 4194300
  End Sub

  ''' <summary>
  ''' Replaces the shared DebitCardsTokenizedMock with a new one, which drops any loaded response.
  ''' Code that fetched the mock before this call keeps the old object, so tests should call this
  ''' before GetDebitCardsTokenized.
  ''' </summary>
  Public Shared Sub ClearDebitServiceMock()
    DebitCardsTokenizedMock = New DebitCardsTokenizedMock
  End Sub

  ''' <summary>
  ''' Loads a response into the current DebitCardsTokenizedMock. Call it after
  ''' ClearDebitServiceMock, because clearing afterwards would discard what was loaded.
  ''' </summary>
  Public Shared Sub SetDebitServiceMockResponse(ByVal FilePath As String)
    DebitCardsTokenizedMock.LoadResponseFromFile(FilePath)
  End Sub

  Public Shared Function GetDebitCardsTokenized() As TokenizedDebitCardsService.ITokenizedDebitCards
    Return GetDebitCardsTokenized(GlobalSettings.UserOptions.TokenizedDebitServiceEndpoint(""))
  End Function

  ''' <summary>
  ''' Returns the opened WCF client itself, with no wrapper, so callers work with the generated
  ''' operations directly. Nothing in this class closes it.
  ''' </summary>
  Public Shared Function GetDebitCardsTokenized(ByVal Endpoint As String) As TokenizedDebitCardsService.ITokenizedDebitCards
    If UnitTesting Then
      Return DebitCardsTokenizedMock
    Else
      Dim WSHttpBinding As New WSHttpBinding
      Dim EndpointAddress As New EndpointAddress(Endpoint)
      SetBinding(WSHttpBinding)
      Dim Client As New TokenizedDebitCardsService.TokenizedDebitCardsClient(WSHttpBinding, EndpointAddress)
      OpenKeepingTransaction(Client)
      Return Client
    End If
  End Function

  Public Shared Function GetTelmateCommissaryPodService() As ITelmateCommissaryPodService
    Return GetTelmateCommissaryPodService(GlobalSettings.UserOptions.TelmateOrderInterfaceEndpoint(""))
  End Function

  ''' <summary>
  ''' The endpoint comes from the argument, but the user name and password are always read from
  ''' settings. An explicit endpoint therefore still uses the configured login.
  ''' </summary>
  Public Shared Function GetTelmateCommissaryPodService(ByVal Endpoint As String) As ITelmateCommissaryPodService
    If UnitTesting Then
      Return TelmateCommissaryPodServiceMock
    Else
      Dim ProxyWS As New TelmateCommissaryPodService.CommissaryWsService
      ProxyWS.Url = Endpoint

      Dim networkCredential As NetworkCredential = New NetworkCredential()
      networkCredential.UserName = GlobalSettings.UserOptions.TelmateOrderInterfaceUserName("")
      networkCredential.Password = GlobalSettings.UserOptions.TelmateOrderInterfacePassword("")
      ProxyWS.Credentials = networkCredential
      ' With PreAuthenticate set, after the first successful authentication the proxy sends the
      ' credentials with later requests without waiting for a challenge.
      ProxyWS.PreAuthenticate = True
      Return New TelmateCommissaryPodServiceWrapper(ProxyWS)
    End If
  End Function

  ''' <summary>
  ''' Reads the endpoint, access token and site code from settings and passes all three on.
  ''' </summary>
  Public Shared Function GetAlvoZaKioskService() As IAlvoZaKioskService
    Return GetAlvoZaKioskService(GlobalSettings.UserOptions.AlvoZaKioskServiceEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns KioskServiceMock, not AlvoZaKioskSVCMock. The real path sets
  ''' only the Url, so every other proxy setting, the timeout included, keeps the proxy's default.
  ''' </summary>
  Public Shared Function GetAlvoZaKioskService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IAlvoZaKioskService
    If UnitTesting Then
      Return KioskServiceMock
    Else
      Dim ProxyWS As New AlvoZaKioskService.AlvoZaKioskService1
      ProxyWS.Url = Endpoint
      Return New KioskServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function


  Public Shared Function GetAlvoZaKioskSVC() As IAlvoZaKioskSVC
    Return GetAlvoZaKioskSVC(GlobalSettings.UserOptions.AlvoZaKioskSVCEndpoint(""))
  End Function

  ''' <summary>
  ''' Binary message encoding over HTTPS needs a hand-built CustomBinding. The service must use
  ''' binary encoding as well, or its replies cannot be read.
  ''' </summary>
  Public Shared Function GetAlvoZaKioskSVC(ByVal Endpoint As String) As IAlvoZaKioskSVC
    If UnitTesting Then
      Return AlvoZaKioskSVCMock
    Else
      ' Details http://www.codeproject.com/Articles/30433/Using-BinaryMessageEncodingBindingElement-in-WCF
      Dim binaryMessageEncodingBindingElement As BinaryMessageEncodingBindingElement = New BinaryMessageEncodingBindingElement()
      binaryMessageEncodingBindingElement.MaxReadPoolSize = 64
      binaryMessageEncodingBindingElement.MaxWritePoolSize = 16
      binaryMessageEncodingBindingElement.MaxSessionSize = 2048
      ' The reader quotas limit incoming replies. A string longer than 8192 characters, an array
      ' over 16384 items or nesting deeper than 32 levels makes the reply fail to deserialize.
      binaryMessageEncodingBindingElement.ReaderQuotas.MaxDepth = 32
      binaryMessageEncodingBindingElement.ReaderQuotas.MaxStringContentLength = 8192
      binaryMessageEncodingBindingElement.ReaderQuotas.MaxArrayLength = 16384
      binaryMessageEncodingBindingElement.ReaderQuotas.MaxBytesPerRead = 4096
      binaryMessageEncodingBindingElement.ReaderQuotas.MaxNameTableCharCount = 16384
      ' Create a transport element.
      Dim httpsBindingElement As HttpsTransportBindingElement = New HttpsTransportBindingElement()
      httpsBindingElement.ManualAddressing = False
      httpsBindingElement.MaxBufferPoolSize = 524288
      httpsBindingElement.MaxReceivedMessageSize = 65536
      httpsBindingElement.AllowCookies = False
      httpsBindingElement.AuthenticationScheme = System.Net.AuthenticationSchemes.Anonymous
      httpsBindingElement.BypassProxyOnLocal = False
      httpsBindingElement.DecompressionEnabled = True
      httpsBindingElement.HostNameComparisonMode = HostNameComparisonMode.StrongWildcard
      httpsBindingElement.KeepAliveEnabled = True
      ' MaxReceivedMessageSize and MaxBufferSize are both 65536 bytes. With Buffered transfer, WCF
      ' requires the two to be equal, so they must be changed together.
      httpsBindingElement.MaxBufferSize = 65536
      httpsBindingElement.ProxyAuthenticationScheme = System.Net.AuthenticationSchemes.Anonymous
      httpsBindingElement.Realm = String.Empty
      httpsBindingElement.TransferMode = System.ServiceModel.TransferMode.Buffered
      httpsBindingElement.UnsafeConnectionNtlmAuthentication = False
      httpsBindingElement.UseDefaultWebProxy = True
      httpsBindingElement.RequireClientCertificate = False
      ' The order matters: a CustomBinding requires the transport element to be last, so the https
      ' element is added after the encoder.
      Dim elements As BindingElementCollection = New BindingElementCollection()
      elements.Add(binaryMessageEncodingBindingElement)
      elements.Add(httpsBindingElement)
      Dim binding As CustomBinding = New CustomBinding(elements)
      Dim endpointAddress As EndpointAddress = New EndpointAddress(Endpoint)
      ' The client is not opened here, unlike the WSHttpBinding clients above, so WCF opens it on
      ' the first operation.
      Dim client As AlvoZaKioskSVC.AlvoZaKioskServiceClient = New AlvoZaKioskSVC.AlvoZaKioskServiceClient(binding, endpointAddress)

      ' The endpoint comes from the argument, but the token and site code are read from settings
      ' at this point rather than taken as parameters.
      Return New AlvoZaKioskSVCWrapper(client, GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
    End If
  End Function

  Public Shared Function GetCollectCommissaryService() As ICollectCommissaryService
    Return GetCollectCommissaryService(GlobalSettings.UserOptions.CollectCommissaryServiceEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Wraps a proxy that has only its Url set. The wrapper keeps the token and site code for its own
  ''' calls.
  ''' </summary>
  Public Shared Function GetCollectCommissaryService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As ICollectCommissaryService
    If UnitTesting Then
      Return CollectCommissaryServiceMock
    Else
      Dim proxyWs As New CollectCommissaryWS.CollectCommissary
      proxyWs.Url = Endpoint

      Return New CollectCommissaryServiceWrapper(proxyWs, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetBRISANEXCanteenService() As IWICSCanteenService
    Return GetBRISANEXCanteenService(GlobalSettings.UserOptions.BRISANEXCanteenEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetBRISANEXCanteenService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IWICSCanteenService
    If UnitTesting Then
      Return BRISANEXCanteenMock
    Else
      Dim proxyWs As New BRISANEXCanteenProxy.BRISANEXCanteenProxy
      proxyWs.Url = Endpoint
      ' Timeout is in milliseconds: 120000 ms gives each request two minutes before a WebException
      ' is thrown.
      proxyWs.Timeout = 120000

      Return New BRISANEXCanteenServiceWrapper(proxyWs, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' No overload reads this from settings, so callers must pass the endpoint, token and site code.
  ''' Otherwise it is built exactly like the BRISANEX proxy above, with the same two-minute timeout.
  ''' </summary>
  Public Shared Function GetTelteDorService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As ITelteDorService
    If UnitTesting Then
      Return TelteDorMock
    Else
      Dim proxyWs As New TelteDorProxy.TelteDorProxy
      proxyWs.Url = Endpoint
      proxyWs.Timeout = 120000

      Return New TelteDorServiceWrapper(proxyWs, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' Posts a JSON body built from the four values to Endpoint and returns the reply text without
  ''' parsing it. Under UnitTesting it makes no request and returns a fixed JSON string holding one
  ''' inmate record.
  ''' </summary>
  Public Shared Function GetCSGAPIResponse(ByVal Endpoint As String, ByVal Token As String, ByVal Platform As String, ByVal SiteID As String, ByVal App_Version As String) As String
    Dim sb As New StringBuilder
    Dim strResponse As String = String.Empty
    Dim oClient As New WebClient
    If UnitTesting Then
      sb.Append("{""Status"":""success"",")
      sb.Append("""message"":""Inmates Found"",")
      sb.Append("""inmates"":[{")
      sb.Append("""id"":""199397"",")
      sb.Append("""first_name"":""JANE"",")
      sb.Append("""last_name"":""SAMPLE"",")
      sb.Append("""dob"": ""1983-11-02"",")
      sb.Append("""siteid"": ""24023"",")
      sb.Append("""apin"":""123"",")
      sb.Append("""pin"":""123"",")
      sb.Append("""facility_name"":""Test Facility""")
      sb.Append("}]")
      sb.Append("}")
      strResponse = sb.ToString
    Else
      ' The header is set only on the real path, before UploadString sends it along with the body.
      oClient.Headers.Item("content-type") = "application/json"
      ' For example, Token "t", Platform "p", SiteID "5" and App_Version "1" produce {"token":
      ' "t","platform": "p","siteid": "5","app_version": "1"}.
      sb.Append("{" & """token""" & ": """ & Token & """,")
      sb.Append("""platform""" & ": """ & Platform & """,")
      sb.Append("""siteid""" & ": """ & SiteID & """,")
      sb.Append("""app_version""" & ": """ & App_Version & """")
      sb.Append("}")
      ' UploadString posts the string and returns the reply body. An error status or a network
      ' failure throws WebException to the caller.
      strResponse = oClient.UploadString(Endpoint, sb.ToString)
    End If

    Return strResponse

  End Function

  ''' <summary>
  ''' Posts a fixed XML request carrying APIKey to Endpoint and returns the parsed reply. Under
  ''' UnitTesting it sends nothing and parses a built-in reply holding one inmate element.
  ''' </summary>
  Public Shared Function GetCytaToLANDAVELResponse(ByVal Endpoint As String, ByVal APIKey As String) As XmlDocument

    Dim sb As New StringBuilder
    Dim bytes() As Byte
    Dim bResponse() As Byte
    Dim xml As New XmlDocument
    Dim oClient As New WebClient
    If UnitTesting Then
      sb.Append("<?xml version=""1.0"" encoding=""utf-8"" ?>")
      sb.Append("<response>")
      sb.Append("<record_count>1</record_count>")
      sb.Append("<message> Success </message>")
      sb.Append("<inmate>")
      sb.Append("<inmate_perm_id>111111</inmate_perm_id>")
      sb.Append("<inmate_name>JOHN SCOTT SMITH SR</inmate_name>")
      sb.Append("<location>5101B</location>")
      sb.Append("<inmate_balance>10011</inmate_balance>")
      sb.Append("<indigent_benefit>N</indigent_benefit>")
      sb.Append("<restrictions>0</restrictions>")
      sb.Append("</inmate>")
      sb.Append("</response>")
      xml.LoadXml(sb.ToString)
    Else
      ' With APIKey "k", the body is a transaction element holding api_key "k", cmd inmate_sync
      ' and inmate_perm_id 0, each on its own line ending in CRLF.
      sb.Append("<transaction>" & vbCrLf)
      sb.Append(" <api_key>" & APIKey & "</api_key>" & vbCrLf)
      sb.Append(" <cmd>inmate_sync</cmd>" & vbCrLf)
      sb.Append(" <inmate_perm_id>0</inmate_perm_id>" & vbCrLf)
      sb.Append("</transaction>" & vbCrLf)

      Dim txt As New System.Text.UTF8Encoding
      ' The request is encoded as UTF-8 bytes, and GetBytes adds no byte-order mark.
      bytes = txt.GetBytes(sb.ToString)
      ' UploadData posts the bytes and returns the raw reply. An error status or a network failure
      ' throws WebException.
      bResponse = oClient.UploadData(Endpoint, bytes)
      ' The reply is decoded as UTF-8 whatever the server declares. LoadXml throws XmlException if
      ' the text is not well-formed XML.
      xml.LoadXml(System.Text.Encoding.UTF8.GetString(bResponse))
    End If

    Return xml

  End Function

  ''' <summary>
  ''' In this overload the EnableLocalDebitTimeMockups setting can select the file-backed mock even
  ''' when UnitTesting is False.
  ''' </summary>
  Public Shared Function GetLanvaVioService() As ILanvaVio
    Return GetLanvaVioService(GlobalSettings.UserOptions.LANVAVIOEndpoint(""), GlobalSettings.UserOptions.EnableLocalDebitTimeMockups(""))
  End Function

  ''' <summary>
  ''' This overload fixes UseLocalFileMock to False, so it builds the real proxy unless UnitTesting
  ''' is set.
  ''' </summary>
  Public Shared Function GetLanvaVioService(ByVal Endpoint As String) As ILanvaVio
    Return GetLanvaVioService(Endpoint, False)
  End Function

  Public Shared Function GetLanvaVioService(ByVal Endpoint As String, ByVal UseLocalFileMock As Boolean) As ILanvaVio
    ' Either flag selects the shared LanvaVioMock, and the argument is then copied onto the mock.
    If UnitTesting OrElse UseLocalFileMock Then
      LanvaVioMock.UseLocalFileMock = UseLocalFileMock
      Return LanvaVioMock
    Else
      Dim ProxyWS As New PCSKioskManagerWebService
      ProxyWS.Url = Endpoint
      Return New LanvaVioWrapper(ProxyWs)
    End If
  End Function

  Public Shared Function GetRALSAVIADebitTimeService() As INCICDebitTime
    Return GetRALSAVIADebitTimeService(GlobalSettings.UserOptions.RALSAVIADebitTimeEndpoint(""))
  End Function

  ''' <summary>
  ''' Only UnitTesting selects the mock here, because this service has no local-file option.
  ''' </summary>
  Public Shared Function GetRALSAVIADebitTimeService(ByVal Endpoint As String) As INCICDebitTime
    If UnitTesting Then
      Return RALSAVIAMock
    Else
      Dim ProxyWs As New StellarCommissary
      ProxyWS.Url = Endpoint
      Return New RALSAVIADebitTimeWrapper(ProxyWs)
    End If
  End Function

  Public Shared Function GetTelmatePhoneTimeService() As ITelmatePhoneService
    Return GetTelmatePhoneTimeService(GlobalSettings.UserOptions.TelmateDebitWSEndpoint(""), GlobalSettings.UserOptions.EnableLocalDebitTimeMockups(""))
  End Function

  ''' <summary>
  ''' As with GetLanvaVioService, this one-argument form can only reach the mock through
  ''' UnitTesting.
  ''' </summary>
  Public Shared Function GetTelmatePhoneTimeService(ByVal Endpoint As String) As ITelmatePhoneService
    Return GetTelmatePhoneTimeService(Endpoint, False)
  End Function

  Public Shared Function GetTelmatePhoneTimeService(ByVal Endpoint As String, ByVal UseLocalFileMock As Boolean) As ITelmatePhoneService
    If UnitTesting OrElse UseLocalFileMock Then
      ' The flag is set on the shared mock on each call, as in GetLanvaVioService. A later call
      ' with False turns file responses off for all holders.
      TelmateServiceMock.UseLocalFileMock = UseLocalFileMock
      Return TelmateServiceMock
    Else
      Dim ProxyWS As New RalsaviaPhoneWsService
      ProxyWS.Url = Endpoint
      Return New TelmatePhoneServiceWrapper(ProxyWs)
    End If
  End Function

  Public Shared Function GetHomeWAVPhoneTimeService() As IHomeWAVPhoneService
    Return GetHomeWAVPhoneTimeService(GlobalSettings.UserOptions.HomeWAVDebitWSProxyEndpoint(""), GlobalSettings.UserOptions.EnableLocalDebitTimeMockups(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Follows the same rule as the Telmate method: UnitTesting or UseLocalFileMock returns the
  ''' shared HomeWAVServiceMock with the flag copied onto it. The real path passes the token and
  ''' site code to the wrapper.
  ''' </summary>
  Public Shared Function GetHomeWAVPhoneTimeService(ByVal Endpoint As String, ByVal UseLocalFileMock As Boolean, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IHomeWAVPhoneService
    If UnitTesting OrElse UseLocalFileMock Then
      HomeWAVServiceMock.UseLocalFileMock = UseLocalFileMock
      Return HomeWAVServiceMock
    Else
      Dim ProxyWS As New HomeWAVDebitTimeProxy.HomeWAVDebitTimeProxy1
      ProxyWS.Url = Endpoint
      Return New HomeWAVPhoneServiceWrapper(ProxyWs, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function


  Public Shared Function GetCtiPhoneService() As ICTIPhoneService
    Return GetCtiPhoneService(GlobalSettings.UserOptions.CTIPhoneServiceEndpoint(""), GlobalSettings.UserOptions.EnableLocalDebitTimeMockups(""))
  End Function

  Public Shared Function GetCtiPhoneService(ByVal Endpoint As String) As ICTIPhoneService
    Return GetCtiPhoneService(Endpoint, False)
  End Function

  ''' <summary>
  ''' Uses the same selection rule as GetLanvaVioService. The real proxy is wrapped without any
  ''' token or site code.
  ''' </summary>
  Public Shared Function GetCtiPhoneService(ByVal Endpoint As String, ByVal UseLocalFileMock As Boolean) As ICTIPhoneService
    If UnitTesting OrElse UseLocalFileMock Then
      CTIPhoneServiceMock.UseLocalFileMock = UseLocalFileMock
      Return CTIPhoneServiceMock
    Else
      Dim ProxyWS As New CTIDebitTimeService.Application
      ProxyWS.Url = Endpoint
      Return New CTIPhoneServiceWrapper(ProxyWS)
    End If
  End Function

  Public Shared Function GetDRABEVOPinService() As IGTLPinService
    Return GetDRABEVOPinService(GlobalSettings.UserOptions.DRABEVOPinServiceEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns DRABEVOPinServiceMock and ignores all three arguments.
  ''' </summary>
  Public Shared Function GetDRABEVOPinService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IGTLPinService
    If UnitTesting Then
      Return DRABEVOPinServiceMock
    Else
      Dim ProxyWS As New DRABEVOServiceProxy.DRABEVOServiceProxy
      ProxyWS.Url = Endpoint
      Return New DRABEVOPinServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' The endpoint setting read here is GTLVACIEndpoint, so that setting controls where this service
  ''' connects.
  ''' </summary>
  Public Shared Function GetDRABEVOSymeriaService() As IGTLSymeriaService
    Return GetDRABEVOSymeriaService(GlobalSettings.UserOptions.GTLVACIEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetDRABEVOSymeriaService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IGTLSymeriaService
    If UnitTesting Then
      Return DRABEVOSymeriaServiceMock
    Else
      Dim ProxyWS As New WEBIAMPService
      ProxyWS.Url = Endpoint
      Return New DrabevoSymeriaServiceWrapper(ProxyWS)
    End If
  End Function

  Public Shared Function GetFacilityAchService() As IFacilityAchService
    Return GetFacilityAchService(GlobalSettings.UserOptions.FacilityAchEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting a new FacilityAchServiceMock is made on each call. Setup done on the shared
  ''' FacilityAchServiceMock field therefore never reaches callers of this method.
  ''' </summary>
  Public Shared Function GetFacilityAchService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IFacilityAchService
    If UnitTesting Then
      Return New FacilityAchServiceMock
    Else
      Dim ProxyWS As New FacilityAch.FacilityAch1
      ProxyWS.Url = Endpoint
      Return New FacilityAchWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' Passes Nothing, so the interop card is made with its parameterless constructor.
  ''' </summary>
  Public Shared Function GetSmartCardInterop() As ISmartCard
    Return GetSmartCardInterop(Nothing)
  End Function

  ''' <summary>
  ''' Returns Nothing under UnitTesting, so callers must check for Nothing. Otherwise the
  ''' UseSmartCardService setting chooses between two paths. The service-based wrapper ignores
  ''' SyncObject, while the interop card receives SyncObject only when one is given.
  ''' </summary>
  Public Shared Function GetSmartCardInterop(ByVal SyncObject As Object) As ISmartCard
    If UnitTesting Then
      Return Nothing
    Else
      If GlobalSettings.UserOptions.UseSmartCardService("") Then
        Return New SmartCardServiceWrapper
      Else
        Dim interopCard As SmartCardInterop.SmartCard
        If SyncObject Is Nothing Then
          interopCard = New SmartCardInterop.SmartCard
        Else
          interopCard = New SmartCardInterop.SmartCard(SyncObject)
        End If
        Return New SmartCardWrapper(interopCard)
      End If
    End If
  End Function

  ''' <summary>
  ''' Also returns Nothing under UnitTesting. Otherwise it wraps a new SmartCardError object.
  ''' </summary>
  Public Shared Function GetSmartCardError() As ISmartCardErrorsInterface
    If UnitTesting Then
      Return Nothing
    Else
      Dim SmartCardError As New SmartCardInterop.SmartCard.SmartCardError
      Return New SmartCardErrorWrapper(SmartCardError)
    End If
  End Function

  Public Shared Function GetInfinityDebitService() As IInfinityPhoneService
    Return GetInfinityDebitService(GlobalSettings.UserOptions.InfinityDebitTimeEndpoint(""))
  End Function

  ''' <summary>
  ''' Only UnitTesting selects InfinityMock. The Processor proxy is given just its Url.
  ''' </summary>
  Public Shared Function GetInfinityDebitService(ByVal Endpoint As String) As IInfinityPhoneService
    If UnitTesting Then
      Return InfinityMock
    Else
      Dim ProxyWS As New Processor
      ProxyWS.Url = Endpoint
      Return New InfinityPhoneServiceWrapper(ProxyWs)
    End If
  End Function

  Public Shared Function GetGTLICMPinService() As IGTLICMPinService
    Return GetGTLICMPinService(GlobalSettings.UserOptions.GTLICMPinServiceEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetGTLICMPinService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IGTLICMPinService
    If UnitTesting Then
      Return GTLICMPinServiceMock
    Else
      Dim ProxyWS As New GTLICMServiceProxy
      ProxyWS.Url = Endpoint
      Return New GTLICMPinServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function


  ''' <summary>
  ''' Reads four settings, including EnableLocalDebitTimeMockups. That flag only matters under
  ''' UnitTesting, as the next overload shows.
  ''' </summary>
  Public Shared Function GetRelianceDebitTimeService() As IRelianceDebitTime
    Return GetRelianceDebitTimeService(GlobalSettings.UserOptions.RelianceInternalDebitTimeEndpoint(""), GlobalSettings.UserOptions.EnableLocalDebitTimeMockups(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetRelianceDebitTimeService(ByVal Endpoint As String, ByVal UseLocalFileMock As Boolean, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IRelianceDebitTime
    ' Only UnitTesting selects the mock here. UseLocalFileMock is copied onto the mock but cannot
    ' select it, so with UnitTesting False the real proxy is built even when the setting is on.
    If UnitTesting Then
      RelianceDebitTimeMock.UseLocalFileMock = UseLocalFileMock
      Return RelianceDebitTimeMock
    Else
      Dim ProxyWS As New RelianceDebitTimeProxy
      ProxyWS.Url = Endpoint
      Return New RelianceDebitTimeWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetLatticeDebitTimeService() As ILatticeDebitTimeService
    Return GetLatticeDebitTimeService(GlobalSettings.UserOptions.LatticeDebitTimeProxyEndPoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns LatticeDebitTimeMock. Otherwise a proxy with only its Url set
  ''' is wrapped with the token and site code. The Calbemex, legacy inmate, ICS, QuaviLia and ComApp
  ''' methods below have the same shape.
  ''' </summary>
  Public Shared Function GetLatticeDebitTimeService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As ILatticeDebitTimeService
    If UnitTesting Then
      Return LatticeDebitTimeMock
    Else
      Dim ProxyWS As New LatticeDebitTimeProxy.LatticeDebitTimeProxy
      ProxyWS.Url = Endpoint
      Return New LatticeDebitTimeWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetCalbemexWebDebitTimeService() As ICalbemexService
    Return GetCalbemexWebDebitTimeService(GlobalSettings.UserOptions.CalbemexWebEndPoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetCalbemexWebDebitTimeService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As ICalbemexService
    If UnitTesting Then
      Return CalbemexServiceDebitTimeMock
    Else
      Dim ProxyWS As New CalbemexProxy.CalbemexProxy
      ProxyWS.Url = Endpoint
      Return New CalbemexServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetLegacyInmateService() As ILegacyInmateService
    Return GetLegacyInmateService(GlobalSettings.UserOptions.LegacyInmateServiceProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetLegacyInmateService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As ILegacyInmateService
    If UnitTesting Then
      Return LegacyInmateServiceMock
    Else
      Dim ProxyWs As New LegacyInmateProxyService
      ProxyWS.Url = Endpoint
      Return New LegacyInmateServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' Despite the ICS name, this returns the IZenriVio interface, and ZenriVioMock under
  ''' UnitTesting. Its endpoint comes from ICSWebServiceProxyEndpoint.
  ''' </summary>
  Public Shared Function GetICSDebitTimeService() As IZenriVio
    Return GetICSDebitTimeService(GlobalSettings.UserOptions.ICSWebServiceProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetICSDebitTimeService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IZenriVio
    If UnitTesting Then
      Return ZenriVioMock
    Else
      Dim ProxyWS As New ZenriVioProxy
      ProxyWS.Url = Endpoint
      Return New ZenriVioWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' No overload reads this from settings. Callers pass the endpoint, the token and a CCAPProxy
  ''' credentials object, all of which go to the wrapper unchanged.
  ''' </summary>
  Public Shared Function GetCCAPProxyService(ByVal Endpoint As String, ByVal Token As String, ByVal Credentials As CCAPProxy.WSCCAPPProxyCredentials) As ICCAPProxy
    If UnitTesting Then
      Return CCAPProxyMock
    Else
      Dim ProxyWS As New CCAPProxy.CCAPProxy
      ProxyWS.Url = Endpoint
      ' 300000 ms is 5 minutes. This is longer than the 2 minutes used for BRISANEX and TelteDor.
      ProxyWS.Timeout = 300000
      Return New CCAPProxyWrapper(ProxyWS, Token, Credentials)
    End If
  End Function

  ''' <summary>
  ''' Returns ODISMock under UnitTesting. Otherwise a SOAP client and the endpoint string go to the
  ''' wrapper. A Nothing EndPoint throws NullReferenceException at the scheme check.
  ''' </summary>
  Public Shared Function GetODISWebService(ByVal EndPoint As String) As IODIS
    If UnitTesting Then
      Return ODISMock
    Else
      Dim Binding As New BasicHttpBinding
      Binding.OpenTimeout = TimeSpan.FromMinutes(1)
      Binding.CloseTimeout = TimeSpan.FromMinutes(1)
      Binding.ReceiveTimeout = TimeSpan.FromMinutes(1)
      Binding.SendTimeout = TimeSpan.FromMinutes(1)
      Binding.MessageEncoding = WSMessageEncoding.Text
      Binding.TextEncoding = System.Text.Encoding.UTF8
      ' The check runs on the lowercased endpoint. An endpoint beginning with HTTPS: therefore
      ' gets Transport security, while one beginning with http: goes ahead without security only
      ' when ODISHttpApproved is set.
      If EndPoint.ToLower.StartsWith("https") Then
        Binding.Security.Mode = BasicHttpSecurityMode.Transport
      Else
        If GlobalSettings.UserOptions.ODISHttpApproved("") Then
          Binding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.None
        Else
          ' This throws before any client exists, so an unapproved http endpoint never gets a
          ' connection.
          Throw New Exception("Cannot connect to http web service. Security needs to be acknowledged through the template validation before connection is allowed.")
        End If
      End If
      ' These credential settings apply on both branches. The Message settings only take effect in
      ' message-level security modes, and neither branch selects one.
      Binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
      Binding.Security.Transport.ProxyCredentialType = HttpProxyCredentialType.None
      Binding.Security.Transport.Realm = ""
      Binding.Security.Message.ClientCredentialType = BasicHttpMessageCredentialType.UserName
      Binding.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
      Binding.HostNameComparisonMode = HostNameComparisonMode.StrongWildcard
      ' Both limits are 10000000 bytes. They must stay equal, because buffered transfer requires
      ' MaxBufferSize to match MaxReceivedMessageSize.
      Binding.MaxBufferSize = 10000000
      Binding.MaxReceivedMessageSize = 10000000

      ' The client is not opened here, so WCF opens it on the first call.
      Dim client As New ODISWebServicesSoapClient(Binding, New EndpointAddress(EndPoint))

      Return New ODISServiceWrapper(client, EndPoint)
    End If
  End Function

  ''' <summary>
  ''' Returns TigerServiceMock under UnitTesting. The real wrapper is constructed without any
  ''' arguments.
  ''' </summary>
  Public Shared Function GetTigerWebService() As ITigerService
    If UnitTesting Then
      Return TigerServiceMock
    Else
      Return New clTigerServiceWrapper
    End If
  End Function


  ''' <summary>
  ''' FileName is set only on the mock, which is returned under UnitTesting. The real wrapper
  ''' receives no file name.
  ''' </summary>
  Public Shared Function GetSpillmanWebService(Optional ByVal FileName As String = "") As ISpillmanService
    Dim UseMock As Boolean = False
    If UnitTesting OrElse UseMock Then
      SpillmanServiceMock.FileName = FileName
      Return SpillmanServiceMock
    Else
      Return New SpillmanServiceWrapper
    End If
  End Function


  Public Shared Function GetRenmerenDebitTimeService() As IRenmerenDebitTimeService
    Return GetRenmerenDebitTimeService(GlobalSettings.UserOptions.RenmerenDebitTimeProxyEndPoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Has the same shape as the Lattice method, plus a request timeout of 300000 ms, which is five
  ''' minutes.
  ''' </summary>
  Public Shared Function GetRenmerenDebitTimeService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IRenmerenDebitTimeService
    If UnitTesting Then
      Return RenmerenDebitTimeMock
    Else
      Dim ProxyWS As New RenmerenDebitTimeProxy.RenmerenDebitTimeProxy
      ProxyWS.Url = Endpoint
      ProxyWS.Timeout = 300000
      Return New RenmerenDebitTimeWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetQuaviLiaService() As IQuaviLiaService
    Return GetQuaviLiaService(GlobalSettings.UserOptions.QuaviLiaWSProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns the field named TurnkeyServiceMock, which holds a
  ''' QuaviLiaServiceMock.
  ''' </summary>
  Public Shared Function GetQuaviLiaService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IQuaviLiaService
    If UnitTesting Then
      Return TurnkeyServiceMock
    Else
      Dim ProxyWS As New QuaviLiaProxy.QuaviLiaProxy
      ProxyWS.Url = Endpoint
      Return New QuaviLiaServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetComAppDebitService() As IComAppDebitService
    Return GetComAppDebitService(GlobalSettings.UserOptions.ComAppDebitWSProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  Public Shared Function GetComAppDebitService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IComAppDebitService
    If UnitTesting Then
      Return ComAppServiceMock
    Else
      Dim ProxyWS As New ComAppDebitTimeProxy.ComAppDebitTimeProxy1
      ProxyWS.Url = Endpoint
      Return New ComAppDebitServiceWrapper(ProxyWS, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' Reads only the endpoint from settings, because this service's wrapper takes no token or site
  ''' code.
  ''' </summary>
  Public Shared Function GetTALSALIADebitService() As ICPCDebitService
    Return GetTALSALIADebitService(GlobalSettings.UserOptions.TALSALIADebitWSProxyEndpoint(""))
  End Function

  ''' <summary>
  ''' The TALSALIA, CSG and Syvedex bindings are built the same way. A change meant for all three must
  ''' be made in each.
  ''' </summary>
  Public Shared Function GetTALSALIADebitService(ByVal Endpoint As String) As ICPCDebitService
    If UnitTesting Then
      Return TALSALIAServiceMock
    Else
      Dim TALSALIABindingWS As New BasicHttpBinding
      TALSALIABindingWS.OpenTimeout = TimeSpan.FromMinutes(1)
      TALSALIABindingWS.CloseTimeout = TimeSpan.FromMinutes(1)
      TALSALIABindingWS.ReceiveTimeout = TimeSpan.FromMinutes(1)
      TALSALIABindingWS.SendTimeout = TimeSpan.FromMinutes(1)
      TALSALIABindingWS.MessageEncoding = WSMessageEncoding.Text
      TALSALIABindingWS.TextEncoding = System.Text.Encoding.UTF8
      ' Transport mode accepts only https endpoints, so an http address fails when the channel is
      ' created.
      TALSALIABindingWS.Security.Mode = BasicHttpSecurityMode.Transport
      TALSALIABindingWS.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.None
      TALSALIABindingWS.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None
      TALSALIABindingWS.Security.Transport.Realm = ""
      TALSALIABindingWS.Security.Message.ClientCredentialType = System.ServiceModel.BasicHttpMessageCredentialType.UserName
      TALSALIABindingWS.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
      TALSALIABindingWS.HostNameComparisonMode = System.ServiceModel.HostNameComparisonMode.StrongWildcard
      ' 65536 equals the binding's default MaxReceivedMessageSize, as buffered transfer requires.
      ' Raising MaxBufferSize alone would make the client fail when it is used.
      TALSALIABindingWS.MaxBufferSize = 65536

      ' The SOAP client is built but not opened, and it goes straight to the wrapper, which
      ' receives no token.
      Dim client As New TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1SoapClient(TALSALIABindingWS, New EndpointAddress(Endpoint))

      Return New TALSALIADebitServiceWrapper(client)
    End If
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns a new BratevioBiDirectionalMock on each call, so no state
  ''' carries between calls. The real path sets credentials from settings for basic authentication.
  ''' </summary>
  Public Shared Function GetBratevioBiDirectionalService(ByVal Endpoint As String) As IBratevioBiDirectional
    If UnitTesting Then
      Return New BratevioBiDirectionalMock
    Else
      Dim client As New CBMInterfaceService
      client.Url = Endpoint
      ' The credential comes from the SELROLOR settings, not from the Endpoint argument.
      ' SELROLOREndPoint must be an absolute URI, or building the Uri throws a UriFormatException.
      client.Credentials = (New System.Net.NetworkCredential(GlobalSettings.UserOptions.SELROLORUserName("").ToString(), GlobalSettings.UserOptions.SELROLORPassword("").ToString())).GetCredential(New Uri(GlobalSettings.UserOptions.SELROLOREndPoint("").ToString()), "basic")
      client.PreAuthenticate = True
      ' A Timeout of -1 means no time limit, so a request to a server that never answers blocks
      ' the calling thread indefinitely.
      client.Timeout = -1
      Return New BratevioBiDirectionalWrapper(client)
    End If
  End Function

  ''' <summary>
  ''' Like the Bratevio method, this makes a fresh GenericProxyMock on each call under UnitTesting.
  ''' Otherwise a proxy with its Url set is wrapped with the token and site code.
  ''' </summary>
  Public Shared Function GetGenericProxyWrapper(ByVal EndPoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IGenericProxyService
    If UnitTesting Then
      Return New GenericProxyMock
    Else
      Dim proxyWs As New GenericProxy.GenericProxy
      proxyWs.Url = EndPoint
      Return New GenericProxyWrapper(proxyWs, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  ''' <summary>
  ''' Builds text SOAP over HTTPS with the same quotas and transport settings as GetAlvoZaKioskSVC.
  ''' Only the encoder differs.
  ''' </summary>
  Private Shared Function MakeCustomBinding() As CustomBinding
    ' The text encoder's default message version is SOAP 1.2 with WS-Addressing, so a service
    ' reached through this binding must expect that format.
    Dim textMessageElement As TextMessageEncodingBindingElement = New TextMessageEncodingBindingElement
    textMessageElement.MaxReadPoolSize = 64
    textMessageElement.MaxWritePoolSize = 16
    textMessageElement.ReaderQuotas.MaxDepth = 32
    textMessageElement.ReaderQuotas.MaxStringContentLength = 8192
    textMessageElement.ReaderQuotas.MaxArrayLength = 16384
    textMessageElement.ReaderQuotas.MaxBytesPerRead = 4096
    textMessageElement.ReaderQuotas.MaxNameTableCharCount = 16384
    ' Create a transport element.
    Dim httpsBindingElement As HttpsTransportBindingElement = New HttpsTransportBindingElement
    httpsBindingElement.ManualAddressing = False
    httpsBindingElement.MaxBufferPoolSize = 524288
    httpsBindingElement.MaxReceivedMessageSize = 65536
    httpsBindingElement.AllowCookies = False
    httpsBindingElement.AuthenticationScheme = System.Net.AuthenticationSchemes.Anonymous
    httpsBindingElement.BypassProxyOnLocal = False
    httpsBindingElement.DecompressionEnabled = True
    httpsBindingElement.HostNameComparisonMode = HostNameComparisonMode.StrongWildcard
    httpsBindingElement.KeepAliveEnabled = True
    httpsBindingElement.MaxBufferSize = 65536
    httpsBindingElement.ProxyAuthenticationScheme = System.Net.AuthenticationSchemes.Anonymous
    httpsBindingElement.Realm = String.Empty
    httpsBindingElement.TransferMode = System.ServiceModel.TransferMode.Buffered
    httpsBindingElement.UnsafeConnectionNtlmAuthentication = False
    httpsBindingElement.UseDefaultWebProxy = True
    httpsBindingElement.RequireClientCertificate = False
    ' The transport element again goes last in the collection, which a CustomBinding requires.
    Dim elements As BindingElementCollection = New BindingElementCollection
    elements.Add(textMessageElement)
    elements.Add(httpsBindingElement)
    Return New CustomBinding(elements)
  End Function

  Public Shared Function GetCSGDebitService() As ICSGDebitService
    Return GetCSGDebitService(GlobalSettings.UserOptions.CSGDebitWSProxyEndpoint(""))
  End Function

  ''' <summary>
  ''' Returns CSGServiceMock under UnitTesting. Otherwise it builds the shared BasicHttpBinding
  ''' shape and wraps an unopened client, with no token or site code.
  ''' </summary>
  Public Shared Function GetCSGDebitService(ByVal Endpoint As String) As ICSGDebitService
    If UnitTesting Then
      Return CSGServiceMock
    Else
      Dim CSGBindingWS As New BasicHttpBinding
      CSGBindingWS.OpenTimeout = TimeSpan.FromMinutes(1)
      CSGBindingWS.CloseTimeout = TimeSpan.FromMinutes(1)
      CSGBindingWS.ReceiveTimeout = TimeSpan.FromMinutes(1)
      CSGBindingWS.SendTimeout = TimeSpan.FromMinutes(1)
      CSGBindingWS.MessageEncoding = WSMessageEncoding.Text
      CSGBindingWS.TextEncoding = System.Text.Encoding.UTF8
      ' Transport mode requires an https endpoint, as in GetTALSALIADebitService.
      CSGBindingWS.Security.Mode = BasicHttpSecurityMode.Transport
      CSGBindingWS.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.None
      CSGBindingWS.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None
      CSGBindingWS.Security.Transport.Realm = ""
      CSGBindingWS.Security.Message.ClientCredentialType = System.ServiceModel.BasicHttpMessageCredentialType.UserName
      CSGBindingWS.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
      CSGBindingWS.HostNameComparisonMode = System.ServiceModel.HostNameComparisonMode.StrongWildcard
      ' Left at 65536 to match the default MaxReceivedMessageSize, as buffered transfer requires.
      CSGBindingWS.MaxBufferSize = 65536

      Dim client As New CSGDebitTimeProxySoapClient(CSGBindingWS, New EndpointAddress(Endpoint))

      Return New CSGDebitServiceWrapper(client)
    End If
  End Function


  Public Shared Function GetSyvedexDebitService() As ISyvedexDebitTime
    Return GetSyvedexDebitService(GlobalSettings.UserOptions.SyvedexDebitWSProxyEndpoint(""))
  End Function

  ''' <summary>
  ''' The setup matches TALSALIA and CSG. A binding change meant for all three must be copied here too.
  ''' </summary>
  Public Shared Function GetSyvedexDebitService(ByVal Endpoint As String) As ISyvedexDebitTime
    ' Returns SyvedexServiceMock under UnitTesting. That mock is in neither DebitTimeMocks nor
    ' GetServiceMocks, so code that walks those lists never sees it.
    If UnitTesting Then
      Return SyvedexServiceMock
    Else
      Dim SyvedexBindingWS As New BasicHttpBinding
      SyvedexBindingWS.OpenTimeout = TimeSpan.FromMinutes(1)
      SyvedexBindingWS.CloseTimeout = TimeSpan.FromMinutes(1)
      SyvedexBindingWS.ReceiveTimeout = TimeSpan.FromMinutes(1)
      SyvedexBindingWS.SendTimeout = TimeSpan.FromMinutes(1)
      SyvedexBindingWS.MessageEncoding = WSMessageEncoding.Text
      SyvedexBindingWS.TextEncoding = System.Text.Encoding.UTF8
      SyvedexBindingWS.Security.Mode = BasicHttpSecurityMode.Transport
      SyvedexBindingWS.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.None
      SyvedexBindingWS.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None
      SyvedexBindingWS.Security.Transport.Realm = ""
      SyvedexBindingWS.Security.Message.ClientCredentialType = System.ServiceModel.BasicHttpMessageCredentialType.UserName
      SyvedexBindingWS.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
      SyvedexBindingWS.HostNameComparisonMode = System.ServiceModel.HostNameComparisonMode.StrongWildcard
      SyvedexBindingWS.MaxBufferSize = 65536

      ' The client is not opened here, and the wrapper receives only the client.
      Dim client As New SyvedexDebitTimeProxySoapClient(SyvedexBindingWS, New EndpointAddress(Endpoint))

      Return New SyvedexDebitTimeWrapper(client)
    End If
  End Function

  Public Shared Function GetEdovoDebitTimeService() As IEdovoDebitTime
    Return GetEdovoDebitTimeService(GlobalSettings.UserOptions.EdovoDebitTimeProxyEndpoint(""), GlobalSettings.UserOptions.LockdownTransferAccessToken(""), GlobalSettings.UserOptions.EmailSiteCode(""))
  End Function

  ''' <summary>
  ''' Unlike the other WSHttpBinding clients, this one goes through neither SetBinding nor
  ''' OpenKeepingTransaction. WCF defaults therefore apply: one-minute open, close and send
  ''' timeouts, text encoding and a 65536-byte message limit. The client also opens on first use.
  ''' </summary>
  Public Shared Function GetEdovoDebitTimeService(ByVal Endpoint As String, ByVal LockdownTransferAccessToken As String, ByVal EmailSiteCode As Integer) As IEdovoDebitTime
    If UnitTesting Then
      Return EdovoServiceMock
    Else
      Dim EdovoDebitBindingWS As New WSHttpBinding
      ' Transport mode requires an https endpoint, and with client credential type None no HTTP
      ' credentials are sent.
      EdovoDebitBindingWS.Security.Mode = SecurityMode.Transport
      EdovoDebitBindingWS.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.None
      EdovoDebitBindingWS.Security.Transport.ProxyCredentialType = System.ServiceModel.HttpProxyCredentialType.None
      EdovoDebitBindingWS.Security.Message.ClientCredentialType = System.ServiceModel.MessageCredentialType.None
      EdovoDebitBindingWS.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default

      Dim client As New EdovoDebitTimeProxyClient(EdovoDebitBindingWS, New EndpointAddress(Endpoint))

      Return New EdovoDebitTimeWrapper(client, LockdownTransferAccessToken, EmailSiteCode)
    End If
  End Function

  Public Shared Function GetOMSBookingWrapper() As IOMSBookingService
    Return GetOMSBookingWrapper(GlobalSettings.UserOptions.OMSBookingEndpoint(""))
  End Function

  ''' <summary>
  ''' Under UnitTesting this returns OMSBookingMock. Otherwise a proxy with only its Url set is
  ''' wrapped, with no token or site code.
  ''' </summary>
  Public Shared Function GetOMSBookingWrapper(ByVal Endpoint As String) As IOMSBookingService
    If UnitTesting Then
      Return OMSBookingMock
    Else
      Dim client As New BookInmateWSEJBService
      client.Url = Endpoint
      Return New OMSBookingWrapper(client)
    End If
  End Function

  Public Shared Function GetOMSAccountingWrapper() As IOMSAccountingService
    Return GetOMSAccountingWrapper(GlobalSettings.UserOptions.OMSAccountingEndpoint(""))
  End Function

  ''' <summary>
  ''' Has the same shape as GetOMSBookingWrapper, returning OMSAccountingMock under UnitTesting.
  ''' </summary>
  Public Shared Function GetOMSAccountingWrapper(ByVal Endpoint As String) As IOMSAccountingService
    If UnitTesting Then
      Return OMSAccountingMock
    Else
      Dim client As New AccountingWSEJBService
      client.Url = Endpoint
      Return New OMSAccountingWrapper(client)
    End If
  End Function

End Class
