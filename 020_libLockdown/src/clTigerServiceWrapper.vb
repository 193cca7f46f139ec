Imports System.ServiceModel
Imports libLockdown.TigerServiceProxy
''' <summary>
''' Calls the Tiger roster proxy at the endpoint each call names, over SOAP 1.1 (HTTPS when the
''' endpoint is https).
''' </summary>
Public Class clTigerServiceWrapper
    Implements ITigerService
    Public Function GetInmateRoster(Token As String, Credentials As WSTigerProxyCredentials, ProxyEndpoint As String) As GetInmateRosterV3Response Implements ITigerService.GetInmateRoster
        Dim Binding As New BasicHttpBinding(If(ProxyEndpoint.StartsWith("https", StringComparison.OrdinalIgnoreCase), BasicHttpSecurityMode.Transport, BasicHttpSecurityMode.None))
        Binding.MaxReceivedMessageSize = Integer.MaxValue
        Dim Client As New TigerServiceProxySoapClient(Binding, New EndpointAddress(ProxyEndpoint))
        Try
            Return Client.GetInmateRoster(New GetInmateRosterRequest(New GetInmateRosterRequestBody(Token, Credentials))).Body.GetInmateRosterResult
        Finally
            If Client.State = CommunicationState.Faulted Then Client.Abort() Else Client.Close()
        End Try
    End Function
End Class
