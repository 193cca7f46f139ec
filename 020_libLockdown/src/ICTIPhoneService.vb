Imports libLockdown.CTIDebitTimeService

''' <summary>
''' The calls of the CTI phone service that its wrapper and its mock both answer; ServiceWrappers hands out one or the other.
''' </summary>
Public Interface ICTIPhoneService

    Function DebitInquiry(DebitInquiry1 As DebitInquiry) As DebitInquiryResponse
    Function DebitPurchase(DebitPurchase1 As DebitPurchase) As DebitPurchaseResponse
    Function DebitRefund(DebitRefund1 As DebitRefund) As DebitRefundResponse
    Function SynchronizeAccounts(SynchronizeAccounts1 As SynchronizeAccounts) As SynchronizeAccountsResponse
    Function UpdateAccount(UpdateAccount1 As UpdateAccount) As UpdateAccountResponse

End Interface
