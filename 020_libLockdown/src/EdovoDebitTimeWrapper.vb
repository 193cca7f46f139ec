' Adapts the EdovoDebitTimeProxyClient to IEdovoDebitTime: ResidentRelease forwards its four
' strings, adds AccessTokenAnswerComponents built from the WSTokenManager base's Creds on each
' call, and returns the client's response unchanged.
Imports System.IO, System.ServiceModel, System.Net.Http
Imports libLockdown.EdovoDebitTimeProxy

Public Class EdovoDebitTimeWrapper
    Inherits WSTokenManager
    Implements libLockdown.IEdovoDebitTime

    Private _WS As EdovoDebitTimeProxyClient

    Public Sub New(Client As libLockdown.EdovoDebitTimeProxy.EdovoDebitTimeProxyClient, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    Public Function ResidentRelease(SecurityToken As String, RemoteToken As String, ResidentID As String, Endpoint As String) As EdovoRefundResidentResponse Implements IEdovoDebitTime.ResidentRelease
        Return _WS.ResidentRelease(SecurityToken, RemoteToken, ResidentID, Endpoint, GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds))
    End Function

End Class
