' Adapts the CTIDebitTimeService.Application client to ICTIPhoneService by forwarding each request
' object to the client method of the same name and returning its response unchanged. Unlike the
' wrappers that inherit WSTokenManager, nothing is added to a call, so whatever the service needs
' must already be in the request object the caller builds.
Imports libLockdown.CTIDebitTimeService


Public Class CTIPhoneServiceWrapper
    Implements ICTIPhoneService

    Private _WS As CTIDebitTimeService.Application

    ''' <summary>
    ''' The client is stored as given with no null check, so a Nothing client only fails when a
    ''' method is first called.
    ''' </summary>
    Public Sub New(Client As libLockdown.CTIDebitTimeService.Application)
        _WS = Client
    End Sub

    Public Function DebitInquiry(DebitInquiry1 As DebitInquiry) As DebitInquiryResponse Implements ICTIPhoneService.DebitInquiry
        Return _WS.DebitInquiry(DebitInquiry1)
    End Function

    Public Function DebitPurchase(DebitPurchase1 As DebitPurchase) As DebitPurchaseResponse Implements ICTIPhoneService.DebitPurchase
        Return _WS.DebitPurchase(DebitPurchase1)
    End Function

    Public Function DebitRefund(DebitRefund1 As DebitRefund) As DebitRefundResponse Implements ICTIPhoneService.DebitRefund
        Return _WS.DebitRefund(DebitRefund1)
    End Function

    Public Function SynchronizeAccounts(SynchronizeAccounts1 As SynchronizeAccounts) As SynchronizeAccountsResponse Implements ICTIPhoneService.SynchronizeAccounts
        Return _WS.SynchronizeAccounts(SynchronizeAccounts1)
    End Function

    Public Function UpdateAccount(UpdateAccount1 As UpdateAccount) As UpdateAccountResponse Implements ICTIPhoneService.UpdateAccount
        Return _WS.UpdateAccount(UpdateAccount1)
    End Function

End Class
