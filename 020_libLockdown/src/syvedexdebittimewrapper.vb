' Adapts the SyvedexDebitTimeProxySoapClient to ISyvedexDebitTime. The caller supplies
' EncryptedAnswer and EmailCode on every call because this class has no WSTokenManager base. Each
' method converts EmailCode from Integer to String with CStr, then forwards it with the endpoint,
' the LanlaLinAuthenticationModel and the call's own arguments.
Imports libLockdown.SyvedexDebitTimeProxy


Public Class SyvedexDebitTimeWrapper
    Implements libLockdown.ISyvedexDebitTime

    Private _WS As SyvedexDebitTimeProxySoapClient

    Public Sub New(Client As SyvedexDebitTimeProxy.SyvedexDebitTimeProxySoapClient)
        _WS = Client
    End Sub

    ''' <summary>
    ''' All residents go to the service in one ArrayOfLanlaLinResidentModel call, and the reply is
    ''' one response array.
    ''' </summary>
    Public Function SynchronizeAccounts(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As LanlaLinAuthenticationModel, Residents As ArrayOfLanlaLinResidentModel) As ArrayOfLanlaLinResponseModel Implements ISyvedexDebitTime.SynchronizeAccounts
        ' CStr gives the plain decimal text of the number, for example 42 becomes "42", with no
        ' padding or formatting added.
        Return _WS.SynchronizeAccounts(EncryptedAnswer, CStr(EmailCode), Endpoint, AuthObject, Residents)
    End Function

    Public Function UpdateAccount(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As LanlaLinAuthenticationModel, Resident As LanlaLinResidentModel) As LanlaLinResponseModel Implements ISyvedexDebitTime.UpdateAccount
        Return _WS.UpdateAccount(EncryptedAnswer, CStr(EmailCode), Endpoint, AuthObject, Resident)
    End Function

    Public Function DebitInquiry(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As LanlaLinAuthenticationModel, ResidentID As String) As LanlaLinResponseModel Implements ISyvedexDebitTime.DebitInquiry
        Return _WS.DebitInquiry(EncryptedAnswer, CStr(EmailCode), Endpoint, AuthObject, ResidentID)
    End Function

    Public Function DebitPurchase(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As LanlaLinAuthenticationModel, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As LanlaLinResponseModel Implements ISyvedexDebitTime.DebitPurchase
        Return _WS.DebitPurchase(EncryptedAnswer, CStr(EmailCode), Endpoint, AuthObject, ResidentID, AmountInCents, TransactionID)
    End Function

    ''' <summary>
    ''' The refund names the purchase by its Integer TransactionID and carries no amount.
    ''' </summary>
    Public Function DebitRefund(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As LanlaLinAuthenticationModel, ResidentID As String, TransactionID As Integer) As LanlaLinResponseModel Implements ISyvedexDebitTime.DebitRefund
        Return _WS.DebitRefund(EncryptedAnswer, CStr(EmailCode), Endpoint, AuthObject, ResidentID, TransactionID)
    End Function

End Class
