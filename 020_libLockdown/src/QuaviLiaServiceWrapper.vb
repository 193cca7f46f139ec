Imports libLockdown.QuaviLiaProxy
''' <summary>
''' Forwards the QuaviLia debit-time calls to the proxy and appends answer components built from
''' the inherited Creds. Each call also carries its own proxy token and endpoint.
''' </summary>
Public Class QuaviLiaServiceWrapper
    Inherits WSTokenManager
    Implements IQuaviLiaService
    Private _WS As QuaviLiaProxy.QuaviLiaProxy
    Public Sub New(Client As QuaviLiaProxy.QuaviLiaProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub
    Public Function UpdateAccount(ProxySecurityToken As String, Endpoint As String, authAttempt As Auth, acct As QuaviLiaProxy.Account) As AccountResponse Implements IQuaviLiaService.UpdateAccount
        Return _WS.UpdateAccount(ProxySecurityToken, Endpoint, authAttempt, acct, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' The proxy has no batch call, so each account is sent with UpdateAccount and the answers come
    ''' back in the order of the accounts.
    ''' </summary>
    Public Function SynchronizeAccounts(ProxySecurityToken As String, Endpoint As String, authAttempt As Auth, accts() As QuaviLiaProxy.Account) As AccountResponse() Implements IQuaviLiaService.SynchronizeAccounts
        Return accts.Select(Function(acct) UpdateAccount(ProxySecurityToken, Endpoint, authAttempt, acct)).ToArray
    End Function
    Public Function DebitInquiry(ProxySecurityToken As String, Endpoint As String, authAttempt As Auth, ResidentID As String) As AccountResponse Implements IQuaviLiaService.DebitInquiry
        Return _WS.DebitInquiry(ProxySecurityToken, Endpoint, authAttempt, ResidentID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function DebitPurchase(ProxySecurityToken As String, Endpoint As String, authAttempt As Auth, ResidentID As String, Amount As Integer, TransactionId As Integer) As AccountResponse Implements IQuaviLiaService.DebitPurchase
        Return _WS.DebitPurchase(ProxySecurityToken, Endpoint, authAttempt, ResidentID, Amount, TransactionId, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RefundDebit(ProxySecurityToken As String, Endpoint As String, authAttempt As Auth, ResidentID As String, TransactionId As Integer) As AccountResponse Implements IQuaviLiaService.RefundDebit
        Return _WS.RefundDebit(ProxySecurityToken, Endpoint, authAttempt, ResidentID, TransactionId, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
End Class
