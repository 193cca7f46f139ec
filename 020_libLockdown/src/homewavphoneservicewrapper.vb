' Adapts the HomeWAVDebitTimeProxy1 client to IHomeWAVPhoneService. Every method sends
' Creds.EncryptedAnswer and Creds.EmailCode from the WSTokenManager base as its first two
' arguments, followed by the endpoint, username, password and the call's own arguments, and
' returns the client's response unchanged. Unlike the other token-based wrappers, no
' AnswerComponents object is built; the two Creds fields are passed separately.
Imports libLockdown.HomeWAVDebitTimeProxy


Public Class HomeWAVPhoneServiceWrapper
    Inherits WSTokenManager
    Implements libLockdown.IHomeWAVPhoneService

    Private _WS As HomeWAVDebitTimeProxy.HomeWAVDebitTimeProxy1

    Public Sub New(Client As HomeWAVDebitTimeProxy.HomeWAVDebitTimeProxy1, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    Public Function DebitInquiry(Endpoint As String, Username As String, Password As String, ResidentID As String) As HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitInquiry
        Return _WS.DebitInquiry(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Username, Password, ResidentID)
    End Function

    Public Function DebitPurchase(Endpoint As String, Username As String, Password As String, ResidentID As String, AmountInCents As Integer, TransactionID As String) As HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitPurchase
        ' TransactionID is a string here, while the Syvedex and Infinity wrappers use
        ' Integer.
        Return _WS.DebitPurchase(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Username, Password, ResidentID, AmountInCents, TransactionID)
    End Function

    ''' <summary>
    ''' The refund names the original purchase by InterfaceTransactionID and carries no amount.
    ''' </summary>
    Public Function DebitRefund(Endpoint As String, Username As String, Password As String, ResidentID As String, InterfaceTransactionID As String) As HomeWAVResponseObject Implements IHomeWAVPhoneService.DebitRefund
        Return _WS.DebitRefund(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Username, Password, ResidentID, InterfaceTransactionID)
    End Function

    ''' <summary>
    ''' The whole InString array goes to the service in one call and comes back as one response
    ''' array, rather than one UpdateAccount call per entry.
    ''' </summary>
    Public Function SynchronizeAccounts(Endpoint As String, Username As String, Password As String, EntityObject() As InString) As HomeWAVResponseObject() Implements IHomeWAVPhoneService.SynchronizeAccounts
        Return _WS.SynchronizeAccounts(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Username, Password, EntityObject)
    End Function

    Public Function UpdateAccount(Endpoint As String, Username As String, Password As String, EntityObject As InString) As HomeWAVResponseObject Implements IHomeWAVPhoneService.UpdateAccount
        Return _WS.UpdateAccount(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Username, Password, EntityObject)
    End Function

End Class
