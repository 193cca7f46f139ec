' Declares one roster call taking a token, proxy credentials and endpoint.
Imports libLockdown.TigerServiceProxy

#Region "service"

Public Interface ITigerService

    Function GetInmateRoster(ByVal Token As String, ByVal Credentials As WSTigerProxyCredentials, ByVal ProxyEndpoint As String) As GetInmateRosterV3Response
End Interface


#End Region
